Imports System.Data.SqlServerCe

Namespace AEDB

''' <summary>
''' A record of one tax forecast held in memory. Each string setter turns Nothing into an empty
''' string and trims the rest. Each Decimal setter rounds to four places. Integer setters store the
''' value as given. Nothing is checked on assignment. All limits are enforced later, in
''' IsValidForInsertUpdateGen and IsValidForDeleteGen. Each of those stops at the first failure and
''' records it through glbError.SetError.
''' </summary>
Friend Class clsGXTaxForecasterSettings
    ''' <summary>
    ''' Backing value for RowID. Validation requires it to be empty or exactly 36 characters and
    ''' does nothing more with it. No lookup, key or existence check in this class reads it, and
    ''' Clone copies it along with the other fields.
    ''' </summary>
    Protected mstrRowID As String
    ''' <summary>
    ''' Backing value for TaxForecasterID. Beyond its empty-or-36 format check, it is the argument
    ''' to prvGXTaxForecasterSettings.Exists during delete validation and the value GetListKey
    ''' returns. Changing it changes which stored record a delete is checked against.
    ''' </summary>
    Protected mstrTaxForecasterID As String
    ''' <summary>
    ''' Backing value for FiscalYearID. Validation needs it to be non-empty, exactly 36 characters
    ''' and resolvable through GetFiscalYear, and those three checks run in that order.
    ''' GetFiscalYear reads this field directly each time it runs.
    ''' </summary>
    Protected mstrFiscalYearID As String
    ''' <summary>
    ''' Backing value for Name. The only rule validation applies to it is a maximum of 60
    ''' characters, so an empty name is accepted and the record still passes.
    ''' </summary>
    Protected mstrName As String
    ''' <summary>
    ''' Backing value for ProvinceOfResidence. It is missing from the String.Empty block in both
    ''' constructors. After the parameterless constructor it holds Nothing until the property is
    ''' set, and after the parameterised one it holds the argument exactly as passed.
    ''' </summary>
    Protected mstrProvinceOfResidence As String
    ''' <summary>
    ''' Starts at the Integer default of 0 in the parameterless constructor. That is outside the
    ''' 1900 to 2999 range, so a record built that way fails validation until a year is assigned.
    ''' </summary>
    Protected mintYearOfBirth As Integer
    ''' <summary>
    ''' Backing value for MaritalStatus, limited to one character at validation. No list of allowed
    ''' codes is checked anywhere in this class, so any single character passes.
    ''' </summary>
    Protected mstrMaritalStatus As String
    ''' <summary>
    ''' The money fields from here down share one pattern. The property rounds to four places on
    ''' set, and validation compares against the inclusive range of -99999999.99 to 99999999.99. The
    ''' parameterised constructor writes these fields directly and skips the rounding.
    ''' </summary>
    Protected mdecForecastIncome As Decimal
    Protected mdecForecastExpense As Decimal
    ''' <summary>
    ''' A text field of at most four characters that sits among the Decimal fields. It gets a length
    ''' check with error 3014 rather than a range check with 4752.
    ''' </summary>
    Protected mstrForecastCAClass As String
    Protected mdecForecastCAPurchaseCost As Decimal
    Protected mdecForecastCASaleProceeds As Decimal
    Protected mdecForecastCAPurchaseDepExp As Decimal
    Protected mdecForecastCASaleDepExp As Decimal
    ''' <summary>
    ''' DepreciationRate and the ForecastDepreciationRate field below it are strings of at most one
    ''' character. Neither is parsed or compared as a number anywhere in this class.
    ''' </summary>
    Protected mstrDepreciationRate As String
    Protected mstrForecastDepreciationRate As String
    ''' <summary>
    ''' AccountingMethod is limited to one character, and an empty value passes validation.
    ''' </summary>
    Protected mstrAccountingMethod As String
    Protected mdecNetSelfEmpIncome As Decimal
    Protected mdecT4GrossIncome As Decimal
    Protected mdecCPPIncome As Decimal
    Protected mdecOASIncome As Decimal
    Protected mdecOASIncomeTaxDeducted As Decimal
    Protected mdecDividends As Decimal
    Protected mdecInterest As Decimal
    Protected mdecTaxableEligibleCapitalGains As Decimal
    Protected mdecNetRentalIncome As Decimal
    Protected mdecNetMiscTaxableIncome As Decimal
    Protected mdecT4CPPContributions As Decimal
    Protected mdecT4UnionDues As Decimal
    Protected mdecT4CharitableDonations As Decimal
    Protected mdecT4IncomeTaxDeductions As Decimal
    Protected mdecCapitalGainExemptionUsed As Decimal
    Protected mdecRRSPIncome As Decimal
    Protected mdecForecastRRSPIncome As Decimal
    Protected mdecPrepaidTaxes As Decimal
    Protected mdecTotalCapitalGainLoss As Decimal
    Protected mdecCapitalLossThisYear As Decimal
    Protected mdecCapitalLossNextYear As Decimal
    Protected mdecPensionIncomeQual As Decimal
    Protected mdecPensionIncomeNonQual As Decimal
    Protected mdecOtherIncome As Decimal
    Protected mdecTotalIncome As Decimal
    Protected mdecRRSPContributions As Decimal
    Protected mdecForecastRRSPContributions As Decimal
    Protected mdecEarnedIncomeLastYear As Decimal
    Protected mdecT4PensionAdjustment As Decimal
    Protected mdecUnusedRRSPContributions As Decimal
    Protected mdecRRSPContributionsUnclaimed As Decimal
    Protected mdecRRSPContributionsClaimed As Decimal
    Protected mdecUnionDues As Decimal
    Protected mdecChildCareExp As Decimal
    Protected mdecCarryingCharges As Decimal
    Protected mdecSocialBenefitsRepaidOAS As Decimal
    Protected mdecTotalSocialBenefitsRepaid As Decimal
    Protected mdecOtherTaxDeductions As Decimal
    Protected mdecTotalOtherDeductions As Decimal
    Protected mdecNetIncome As Decimal
    Protected mdecAvailableCGDeduction As Decimal
    Protected mdecCGDeduction As Decimal
    Protected mdecOtherRefundableDeductions As Decimal
    Protected mdecTaxableIncome As Decimal
    Protected mdecSpouseNetIncome As Decimal
    Protected mdecTuitionFees As Decimal
    ''' <summary>
    ''' MonthsFullTimeAtSchool and the field after it are the two Integer counts placed between
    ''' Decimal fields. They are stored as given and checked against 0 to 99999999 at validation.
    ''' </summary>
    Protected mintMonthsFullTimeAtSchool As Integer
    Protected mintMonthsPartTimeAtSchool As Integer
    Protected mdecOtherCharitableDonations As Decimal
    Protected mdecTotalMedicalExpenses As Decimal
    Protected mdecDisabilityAmount As Decimal
    Protected mdecCPPOverpayment As Decimal
    Protected mdecCPPPayable As Decimal
    Protected mdecClaimableTuitionFees As Decimal
    Protected mdecAllowableMedicalExp As Decimal
    Protected mdecOtherNonRefundableCredits As Decimal
    Protected mdecAllowableCharitableDonations As Decimal
    Protected mdecTotalNonRefundableCredits As Decimal
    Protected mdecFederalDividendTaxCredit As Decimal
    Protected mdecBasicFederalTax As Decimal
    Protected mdecFederalPoliticalContribution As Decimal
    Protected mdecInvestmentTaxCredit As Decimal
    Protected mdecOtherFederalCredits As Decimal
    Protected mdecTotalLessOtherFederalCredits As Decimal
    Protected mdecFederalIndividualSurtax As Decimal
    Protected mdecProvincialTaxCreditsRebates As Decimal
    Protected mdecNetProvincialTaxPayable As Decimal
    Protected mdecCPPPayableSocialBenefitsRepayment As Decimal
    Protected mdecTotalTaxesPayable As Decimal
    Protected mdecTotalPrepaidTaxes As Decimal
    Protected mdecTotalOverpayments As Decimal
    Protected mdecTotalOtherCredits As Decimal
    Protected mdecBalanceDue As Decimal
    Protected mdecEIBenefits As Decimal
    Protected mdecT4EIContributions As Decimal
    Protected mdecSocialBenefitsRepaidEI As Decimal
    Protected mdecEICalculatedOverpayment As Decimal
    Protected mdecTotalFedNonRefundableCredits As Decimal
    Protected mdecTotalProvNonRefundableCredits As Decimal
    Protected mdecQuebecAbatement As Decimal
    ''' <summary>
    ''' Integer count, stored as given, with the same 0 to 99999999 validation range as the two
    ''' school-month counts.
    ''' </summary>
    Protected mintNumberOfDependants As Integer
    Protected mdecHealthServicesFundDue As Decimal
    ''' <summary>
    ''' Last field. Its range check is also the last one in IsValidForInsertUpdateGen, so a failure
    ''' here is reported only when every earlier check has passed.
    ''' </summary>
    Protected mdecPrescriptionDrugPlanPremium As Decimal

    ''' <summary>
    ''' Field identifiers passed to glbError.SetError. They run one apart, from 678 for RowID to 777
    ''' for PrescriptionDrugPlanPremium, in declaration order. SetError receives the number, not the
    ''' member name, so renumbering or reordering members changes what every error report carries. A
    ''' new field needs its own unused value.
    ''' </summary>
    Friend Enum menmFields
        ''' <summary>
        ''' Passed to SetError only with error 4754, from the RowID length check.
        ''' </summary>
        RowID = 678
        ''' <summary>
        ''' Used only by the insert and update length check. The delete existence failure passes no
        ''' field number, even though TaxForecasterID is the key that check tests.
        ''' </summary>
        TaxForecasterID = 679
        ''' <summary>
        ''' Shared by three different failures: 4754, 3033 and 3018. A caller therefore tells which
        ''' FiscalYearID rule failed from the error number, not from this field number.
        ''' </summary>
        FiscalYearID = 680
        ''' <summary>
        ''' Passed with 3014 when the stored name is longer than 60 characters.
        ''' </summary>
        Name = 681
        ''' <summary>
        ''' Passed with 3029 when mgrGXStatic.StExists rejects the value under the Province
        ''' category.
        ''' </summary>
        ProvinceOfResidence = 682
        ''' <summary>
        ''' Passed with 4752, together with the bounds as the strings "1900" and "2999".
        ''' </summary>
        YearOfBirth = 683
        MaritalStatus = 684
        ''' <summary>
        ''' From ForecastIncome onward, each Decimal field is reported only with 4752 and its two
        ''' bounds as text.
        ''' </summary>
        ForecastIncome = 685
        ForecastExpense = 686
        ''' <summary>
        ''' One of four text fields in the run from ForecastIncome to NetSelfEmpIncome, together
        ''' with DepreciationRate, ForecastDepreciationRate and AccountingMethod. All four are
        ''' reported with 3014 rather than 4752.
        ''' </summary>
        ForecastCAClass = 687
        ForecastCAPurchaseCost = 688
        ForecastCASaleProceeds = 689
        ForecastCAPurchaseDepExp = 690
        ForecastCASaleDepExp = 691
        DepreciationRate = 692
        ForecastDepreciationRate = 693
        AccountingMethod = 694
        NetSelfEmpIncome = 695
        T4GrossIncome = 696
        CPPIncome = 697
        OASIncome = 698
        OASIncomeTaxDeducted = 699
        Dividends = 700
        Interest = 701
        TaxableEligibleCapitalGains = 702
        NetRentalIncome = 703
        NetMiscTaxableIncome = 704
        T4CPPContributions = 705
        T4UnionDues = 706
        T4CharitableDonations = 707
        T4IncomeTaxDeductions = 708
        CapitalGainExemptionUsed = 709
        RRSPIncome = 710
        ForecastRRSPIncome = 711
        PrepaidTaxes = 712
        TotalCapitalGainLoss = 713
        CapitalLossThisYear = 714
        CapitalLossNextYear = 715
        PensionIncomeQual = 716
        PensionIncomeNonQual = 717
        OtherIncome = 718
        TotalIncome = 719
        RRSPContributions = 720
        ForecastRRSPContributions = 721
        EarnedIncomeLastYear = 722
        T4PensionAdjustment = 723
        UnusedRRSPContributions = 724
        RRSPContributionsUnclaimed = 725
        RRSPContributionsClaimed = 726
        UnionDues = 727
        ChildCareExp = 728
        CarryingCharges = 729
        SocialBenefitsRepaidOAS = 730
        TotalSocialBenefitsRepaid = 731
        OtherTaxDeductions = 732
        TotalOtherDeductions = 733
        NetIncome = 734
        AvailableCGDeduction = 735
        CGDeduction = 736
        OtherRefundableDeductions = 737
        TaxableIncome = 738
        SpouseNetIncome = 739
        TuitionFees = 740
        ''' <summary>
        ''' These two month counts and NumberOfDependants are Integer fields reported with 4752 and
        ''' the bounds "0" and "99999999".
        ''' </summary>
        MonthsFullTimeAtSchool = 741
        MonthsPartTimeAtSchool = 742
        OtherCharitableDonations = 743
        TotalMedicalExpenses = 744
        DisabilityAmount = 745
        CPPOverpayment = 746
        CPPPayable = 747
        ClaimableTuitionFees = 748
        AllowableMedicalExp = 749
        OtherNonRefundableCredits = 750
        AllowableCharitableDonations = 751
        TotalNonRefundableCredits = 752
        FederalDividendTaxCredit = 753
        BasicFederalTax = 754
        FederalPoliticalContribution = 755
        InvestmentTaxCredit = 756
        OtherFederalCredits = 757
        TotalLessOtherFederalCredits = 758
        FederalIndividualSurtax = 759
        ProvincialTaxCreditsRebates = 760
        NetProvincialTaxPayable = 761
        CPPPayableSocialBenefitsRepayment = 762
        TotalTaxesPayable = 763
        TotalPrepaidTaxes = 764
        TotalOverpayments = 765
        TotalOtherCredits = 766
        BalanceDue = 767
        EIBenefits = 768
        T4EIContributions = 769
        SocialBenefitsRepaidEI = 770
        EICalculatedOverpayment = 771
        TotalFedNonRefundableCredits = 772
        TotalProvNonRefundableCredits = 773
        QuebecAbatement = 774
        NumberOfDependants = 775
        HealthServicesFundDue = 776
        ''' <summary>
        ''' The highest value in use is 777, which equals 678 plus 99, for the hundredth field in
        ''' declaration order.
        ''' </summary>
        PrescriptionDrugPlanPremium = 777
    End Enum

    ''' <summary>
    ''' Length and range limits read by IsValidForInsertUpdateGen. They are Friend so other code in
    ''' the assembly can use the same limits, for example to size input fields. Changing a value
    ''' here changes what validation accepts.
    ''' </summary>
    Friend Const mcintNameMinLength As Integer = 0
    ''' <summary>
    ''' Checked against the trimmed value when Name is set through its property.
    ''' </summary>
    Friend Const mcintNameMaxLength As Integer = 60
    ''' <summary>
    ''' YearOfBirth limits, inclusive on both ends.
    ''' </summary>
    Friend Const mcintYearOfBirthMinValue As Integer = 1900
    ''' <summary>
    ''' Inclusive upper bound. It reaches SetError as "2999" whenever YearOfBirth fails, whichever
    ''' end was crossed, so the report does not say whether the year was too low or too high.
    ''' </summary>
    Friend Const mcintYearOfBirthMaxValue As Integer = 2999
    Friend Const mcintMaritalStatusMinLength As Integer = 0
    ''' <summary>
    ''' A limit of 1 admits one character or none. The check uses &gt;, so length 1 passes and a
    ''' two-character code fails with 3014.
    ''' </summary>
    Friend Const mcintMaritalStatusMaxLength As Integer = 1
    ''' <summary>
    ''' Every money field shares the inclusive range -99999999.99 to 99999999.99, while the setters
    ''' keep four decimal places. A stored value of 99999999.9940 is therefore above the maximum and
    ''' fails, even though it would display as 99999999.99 at two places. A value of 12.3456 passes,
    ''' because the range bounds only the size, not the number of places.
    ''' </summary>
    Friend Const mcdecForecastIncomeMinValue As Decimal = -99999999.99D
    ''' <summary>
    ''' The D suffix makes each money bound a Decimal literal. Comparisons with the Decimal fields
    ''' are therefore exact and never pass through Double, and the same holds for every bound pair
    ''' below.
    ''' </summary>
    Friend Const mcdecForecastIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecForecastExpenseMinValue As Decimal = -99999999.99D
    Friend Const mcdecForecastExpenseMaxValue As Decimal = 99999999.99D
    Friend Const mcintForecastCAClassMinLength As Integer = 0
    ''' <summary>
    ''' ForecastCAClass allows up to four characters. "ABCD" passes and "ABCDE" fails with 3014,
    ''' because the check uses &gt; and exactly 4 is allowed.
    ''' </summary>
    Friend Const mcintForecastCAClassMaxLength As Integer = 4
    Friend Const mcdecForecastCAPurchaseCostMinValue As Decimal = -99999999.99D
    Friend Const mcdecForecastCAPurchaseCostMaxValue As Decimal = 99999999.99D
    Friend Const mcdecForecastCASaleProceedsMinValue As Decimal = -99999999.99D
    Friend Const mcdecForecastCASaleProceedsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecForecastCAPurchaseDepExpMinValue As Decimal = -99999999.99D
    Friend Const mcdecForecastCAPurchaseDepExpMaxValue As Decimal = 99999999.99D
    Friend Const mcdecForecastCASaleDepExpMinValue As Decimal = -99999999.99D
    Friend Const mcdecForecastCASaleDepExpMaxValue As Decimal = 99999999.99D
    Friend Const mcintDepreciationRateMinLength As Integer = 0
    ''' <summary>
    ''' DepreciationRate is bounded as text of one character, not as a numeric rate. A value such as
    ''' "10" has length 2 and fails the length check.
    ''' </summary>
    Friend Const mcintDepreciationRateMaxLength As Integer = 1
    Friend Const mcintForecastDepreciationRateMinLength As Integer = 0
    ''' <summary>
    ''' A separate constant from the DepreciationRate limit, so the two limits can be changed
    ''' independently even though both are 1 now.
    ''' </summary>
    Friend Const mcintForecastDepreciationRateMaxLength As Integer = 1
    Friend Const mcintAccountingMethodMinLength As Integer = 0
    ''' <summary>
    ''' One-character limit for AccountingMethod. The check uses &gt;, so lengths 0 and 1 both pass.
    ''' </summary>
    Friend Const mcintAccountingMethodMaxLength As Integer = 1
    Friend Const mcdecNetSelfEmpIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecNetSelfEmpIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecT4GrossIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecT4GrossIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCPPIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecCPPIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOASIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecOASIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOASIncomeTaxDeductedMinValue As Decimal = -99999999.99D
    Friend Const mcdecOASIncomeTaxDeductedMaxValue As Decimal = 99999999.99D
    Friend Const mcdecDividendsMinValue As Decimal = -99999999.99D
    Friend Const mcdecDividendsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecInterestMinValue As Decimal = -99999999.99D
    Friend Const mcdecInterestMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTaxableEligibleCapitalGainsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTaxableEligibleCapitalGainsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecNetRentalIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecNetRentalIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecNetMiscTaxableIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecNetMiscTaxableIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecT4CPPContributionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecT4CPPContributionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecT4UnionDuesMinValue As Decimal = -99999999.99D
    Friend Const mcdecT4UnionDuesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecT4CharitableDonationsMinValue As Decimal = -99999999.99D
    Friend Const mcdecT4CharitableDonationsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecT4IncomeTaxDeductionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecT4IncomeTaxDeductionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCapitalGainExemptionUsedMinValue As Decimal = -99999999.99D
    Friend Const mcdecCapitalGainExemptionUsedMaxValue As Decimal = 99999999.99D
    Friend Const mcdecRRSPIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecRRSPIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecForecastRRSPIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecForecastRRSPIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPrepaidTaxesMinValue As Decimal = -99999999.99D
    Friend Const mcdecPrepaidTaxesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalCapitalGainLossMinValue As Decimal = -99999999.99D
    ''' <summary>
    ''' The negative minimum lets TotalCapitalGainLoss hold values below zero, down to -99999999.99.
    ''' The shared money range does the same for every Decimal field.
    ''' </summary>
    Friend Const mcdecTotalCapitalGainLossMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCapitalLossThisYearMinValue As Decimal = -99999999.99D
    Friend Const mcdecCapitalLossThisYearMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCapitalLossNextYearMinValue As Decimal = -99999999.99D
    Friend Const mcdecCapitalLossNextYearMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPensionIncomeQualMinValue As Decimal = -99999999.99D
    Friend Const mcdecPensionIncomeQualMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPensionIncomeNonQualMinValue As Decimal = -99999999.99D
    Friend Const mcdecPensionIncomeNonQualMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOtherIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecOtherIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalIncomeMinValue As Decimal = -99999999.99D
    ''' <summary>
    ''' A total has the same limit as each of its parts. Parts that are each close to the limit
    ''' could add up to more than it, but only the stored total is compared here.
    ''' </summary>
    Friend Const mcdecTotalIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecRRSPContributionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecRRSPContributionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecForecastRRSPContributionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecForecastRRSPContributionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecEarnedIncomeLastYearMinValue As Decimal = -99999999.99D
    Friend Const mcdecEarnedIncomeLastYearMaxValue As Decimal = 99999999.99D
    Friend Const mcdecT4PensionAdjustmentMinValue As Decimal = -99999999.99D
    Friend Const mcdecT4PensionAdjustmentMaxValue As Decimal = 99999999.99D
    Friend Const mcdecUnusedRRSPContributionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecUnusedRRSPContributionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecRRSPContributionsUnclaimedMinValue As Decimal = -99999999.99D
    Friend Const mcdecRRSPContributionsUnclaimedMaxValue As Decimal = 99999999.99D
    Friend Const mcdecRRSPContributionsClaimedMinValue As Decimal = -99999999.99D
    Friend Const mcdecRRSPContributionsClaimedMaxValue As Decimal = 99999999.99D
    Friend Const mcdecUnionDuesMinValue As Decimal = -99999999.99D
    Friend Const mcdecUnionDuesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecChildCareExpMinValue As Decimal = -99999999.99D
    Friend Const mcdecChildCareExpMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCarryingChargesMinValue As Decimal = -99999999.99D
    Friend Const mcdecCarryingChargesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecSocialBenefitsRepaidOASMinValue As Decimal = -99999999.99D
    Friend Const mcdecSocialBenefitsRepaidOASMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalSocialBenefitsRepaidMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalSocialBenefitsRepaidMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOtherTaxDeductionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecOtherTaxDeductionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalOtherDeductionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalOtherDeductionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecNetIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecNetIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAvailableCGDeductionMinValue As Decimal = -99999999.99D
    Friend Const mcdecAvailableCGDeductionMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCGDeductionMinValue As Decimal = -99999999.99D
    Friend Const mcdecCGDeductionMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOtherRefundableDeductionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecOtherRefundableDeductionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTaxableIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecTaxableIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecSpouseNetIncomeMinValue As Decimal = -99999999.99D
    Friend Const mcdecSpouseNetIncomeMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTuitionFeesMinValue As Decimal = -99999999.99D
    Friend Const mcdecTuitionFeesMaxValue As Decimal = 99999999.99D
    ''' <summary>
    ''' Integer counts share the range 0 to 99999999. Negative values are rejected, and the top
    ''' bound matches the whole-number part of the money range.
    ''' </summary>
    Friend Const mcintMonthsFullTimeAtSchoolMinValue As Integer = 0
    ''' <summary>
    ''' 99999999 is well below the Integer maximum of 2147483647, so the comparison cannot overflow.
    ''' Values between the two are accepted by the setter and rejected at validation.
    ''' </summary>
    Friend Const mcintMonthsFullTimeAtSchoolMaxValue As Integer = 99999999
    Friend Const mcintMonthsPartTimeAtSchoolMinValue As Integer = 0
    Friend Const mcintMonthsPartTimeAtSchoolMaxValue As Integer = 99999999
    Friend Const mcdecOtherCharitableDonationsMinValue As Decimal = -99999999.99D
    Friend Const mcdecOtherCharitableDonationsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalMedicalExpensesMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalMedicalExpensesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecDisabilityAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecDisabilityAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCPPOverpaymentMinValue As Decimal = -99999999.99D
    Friend Const mcdecCPPOverpaymentMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCPPPayableMinValue As Decimal = -99999999.99D
    Friend Const mcdecCPPPayableMaxValue As Decimal = 99999999.99D
    Friend Const mcdecClaimableTuitionFeesMinValue As Decimal = -99999999.99D
    Friend Const mcdecClaimableTuitionFeesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAllowableMedicalExpMinValue As Decimal = -99999999.99D
    Friend Const mcdecAllowableMedicalExpMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOtherNonRefundableCreditsMinValue As Decimal = -99999999.99D
    Friend Const mcdecOtherNonRefundableCreditsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAllowableCharitableDonationsMinValue As Decimal = -99999999.99D
    Friend Const mcdecAllowableCharitableDonationsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalNonRefundableCreditsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalNonRefundableCreditsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecFederalDividendTaxCreditMinValue As Decimal = -99999999.99D
    Friend Const mcdecFederalDividendTaxCreditMaxValue As Decimal = 99999999.99D
    Friend Const mcdecBasicFederalTaxMinValue As Decimal = -99999999.99D
    Friend Const mcdecBasicFederalTaxMaxValue As Decimal = 99999999.99D
    Friend Const mcdecFederalPoliticalContributionMinValue As Decimal = -99999999.99D
    Friend Const mcdecFederalPoliticalContributionMaxValue As Decimal = 99999999.99D
    Friend Const mcdecInvestmentTaxCreditMinValue As Decimal = -99999999.99D
    Friend Const mcdecInvestmentTaxCreditMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOtherFederalCreditsMinValue As Decimal = -99999999.99D
    Friend Const mcdecOtherFederalCreditsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalLessOtherFederalCreditsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalLessOtherFederalCreditsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecFederalIndividualSurtaxMinValue As Decimal = -99999999.99D
    Friend Const mcdecFederalIndividualSurtaxMaxValue As Decimal = 99999999.99D
    Friend Const mcdecProvincialTaxCreditsRebatesMinValue As Decimal = -99999999.99D
    Friend Const mcdecProvincialTaxCreditsRebatesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecNetProvincialTaxPayableMinValue As Decimal = -99999999.99D
    Friend Const mcdecNetProvincialTaxPayableMaxValue As Decimal = 99999999.99D
    Friend Const mcdecCPPPayableSocialBenefitsRepaymentMinValue As Decimal = -99999999.99D
    Friend Const mcdecCPPPayableSocialBenefitsRepaymentMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalTaxesPayableMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalTaxesPayableMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalPrepaidTaxesMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalPrepaidTaxesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalOverpaymentsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalOverpaymentsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalOtherCreditsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalOtherCreditsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecBalanceDueMinValue As Decimal = -99999999.99D
    Friend Const mcdecBalanceDueMaxValue As Decimal = 99999999.99D
    Friend Const mcdecEIBenefitsMinValue As Decimal = -99999999.99D
    Friend Const mcdecEIBenefitsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecT4EIContributionsMinValue As Decimal = -99999999.99D
    Friend Const mcdecT4EIContributionsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecSocialBenefitsRepaidEIMinValue As Decimal = -99999999.99D
    Friend Const mcdecSocialBenefitsRepaidEIMaxValue As Decimal = 99999999.99D
    Friend Const mcdecEICalculatedOverpaymentMinValue As Decimal = -99999999.99D
    Friend Const mcdecEICalculatedOverpaymentMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalFedNonRefundableCreditsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalFedNonRefundableCreditsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTotalProvNonRefundableCreditsMinValue As Decimal = -99999999.99D
    Friend Const mcdecTotalProvNonRefundableCreditsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecQuebecAbatementMinValue As Decimal = -99999999.99D
    Friend Const mcdecQuebecAbatementMaxValue As Decimal = 99999999.99D
    Friend Const mcintNumberOfDependantsMinValue As Integer = 0
    ''' <summary>
    ''' Same 0 to 99999999 range as the school-month counts. A value such as -1 or 100000000 fails
    ''' with 4752.
    ''' </summary>
    Friend Const mcintNumberOfDependantsMaxValue As Integer = 99999999
    Friend Const mcdecHealthServicesFundDueMinValue As Decimal = -99999999.99D
    Friend Const mcdecHealthServicesFundDueMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPrescriptionDrugPlanPremiumMinValue As Decimal = -99999999.99D
    ''' <summary>
    ''' Last bound pair. When PrescriptionDrugPlanPremium fails, both this value and its minimum
    ''' reach SetError as text.
    ''' </summary>
    Friend Const mcdecPrescriptionDrugPlanPremiumMaxValue As Decimal = 99999999.99D

    ''' <summary>
    ''' Setting Nothing stores an empty string, so the 36-character check and comparisons with
    ''' String.Empty never see Nothing through this path. Surrounding spaces are removed before the
    ''' length is checked.
    ''' </summary>
    Public Property RowID() As String
        Get
            ' Returns the stored value. After any set through this property it is trimmed and
            ' never Nothing, and after either constructor it is String.Empty.
            Return mstrRowID
        End Get
        Set(ByVal value As String)
            ' Is Nothing is tested before Trim because calling Trim on a Nothing string would
            ' throw a NullReferenceException.
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                ' Trim removes leading and trailing white space of any kind, including tabs and
                ' line breaks, but keeps inner characters. A 36-character ID with a trailing space
                ' therefore stores 36 characters.
                mstrRowID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same normalisation as RowID. This value is also the delete-existence key and the list key,
    ''' so trimming keeps a padded key equal to its unpadded form.
    ''' </summary>
    Public Property TaxForecasterID() As String
        Get
            ' Returns the key that delete validation passes to Exists and that GetListKey returns.
            Return mstrTaxForecasterID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                ' Storing String.Empty for Nothing means GetListKey never returns Nothing for a
                ' key that was set through this property.
                mstrTaxForecasterID = String.Empty
            Else
                mstrTaxForecasterID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same normalisation as RowID. A value of only spaces becomes empty and is then reported as
    ''' 3033, not 4754.
    ''' </summary>
    Public Property FiscalYearID() As String
        Get
            ' GetFiscalYear reads the backing field directly, not this getter, so an override or
            ' change here would not affect the lookup.
            Return mstrFiscalYearID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrFiscalYearID = String.Empty
            Else
                ' A 36-character ID copied with surrounding spaces becomes 36 characters here and
                ' passes the length check. Stored padded, it would fail with 4754.
                mstrFiscalYearID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trimmed before storage, so the 60-character limit counts only the visible text.
    ''' </summary>
    Public Property Name() As String
        Get
            ' Returns the trimmed name. The 60-character limit is not applied until validation, so
            ' a 61-character name is held and returned unchanged.
            Return mstrName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrName = String.Empty
            Else
                ' Only outer white space is removed. Inner runs of spaces are kept and count
                ' toward the 60 characters.
                mstrName = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trimmed before storage, so padding does not stop a match in the static Province table.
    ''' </summary>
    Public Property ProvinceOfResidence() As String
        Get
            ' After the parameterless constructor this getter returns Nothing rather than an empty
            ' string, until a value is assigned.
            Return mstrProvinceOfResidence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrProvinceOfResidence = String.Empty
            Else
                ' Because Trim runs before storage, the value validation later passes to StExists
                ' has no outer white space when it was set here.
                mstrProvinceOfResidence = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored without a range check. Values outside 1900 to 2999 are held until validation rejects
    ''' them.
    ''' </summary>
    Public Property YearOfBirth() As Integer
        Get
            ' Returns 0 for a record from the parameterless constructor that has not had a year
            ' assigned.
            Return mintYearOfBirth
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, including negative numbers. For example, 1850 is stored
            ' here and fails at validation with 4752.
            mintYearOfBirth = value
        End Set
    End Property

    ''' <summary>
    ''' Trimmed before storage, so a one-character code entered with padding still passes the
    ''' one-character limit.
    ''' </summary>
    Public Property MaritalStatus() As String
        Get
            ' Returns the trimmed code, or String.Empty when Nothing was assigned.
            Return mstrMaritalStatus
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrMaritalStatus = String.Empty
            Else
                ' After trimming, a value of two or more visible characters is still stored in
                ' full. It is only rejected at validation, with 3014.
                mstrMaritalStatus = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal rounding to four places uses round-half-to-even. For example, 1.00005 becomes 1.0000
    ''' and 1.00015 becomes 1.0002. Values already within four places are stored unchanged.
    ''' </summary>
    Public Property ForecastIncome() As Decimal
        Get
            ' Returns the rounded stored value, so a value just set with five decimal places reads
            ' back with four.
            Return mdecForecastIncome
        End Get
        Set(ByVal value As Decimal)
            mdecForecastIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property ForecastExpense() As Decimal
        Get
            Return mdecForecastExpense
        End Get
        Set(ByVal value As Decimal)
            ' Setting -2.50005 stores -2.5000. The value is exactly halfway, so it goes to the
            ' even fourth digit, 0.
            mdecForecastExpense = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Trimmed before storage. The four-character limit applies to the trimmed text.
    ''' </summary>
    Public Property ForecastCAClass() As String
        Get
            Return mstrForecastCAClass
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrForecastCAClass = String.Empty
            Else
                ' Stored trimmed, so " 10 " becomes "10" with length 2, well inside the
                ' four-character limit.
                mstrForecastCAClass = value.Trim
            End If
        End Set
    End Property

    Public Property ForecastCAPurchaseCost() As Decimal
        Get
            Return mdecForecastCAPurchaseCost
        End Get
        Set(ByVal value As Decimal)
            ' Setting 12.34567 stores 12.3457. Only values exactly halfway between two four-place
            ' numbers are rounded to even, and the rest round to the nearer one.
            mdecForecastCAPurchaseCost = Math.Round(value, 4)
        End Set
    End Property

    Public Property ForecastCASaleProceeds() As Decimal
        Get
            Return mdecForecastCASaleProceeds
        End Get
        Set(ByVal value As Decimal)
            ' Rounding can move a value across a limit. Setting 99999999.99996 stores
            ' 100000000.0000, which is above 99999999.99 and fails validation with 4752.
            mdecForecastCASaleProceeds = Math.Round(value, 4)
        End Set
    End Property

    Public Property ForecastCAPurchaseDepExp() As Decimal
        Get
            Return mdecForecastCAPurchaseDepExp
        End Get
        Set(ByVal value As Decimal)
            ' Setting 0.00004 stores 0.0000. Very small amounts become zero on set and then pass
            ' validation as zero.
            mdecForecastCAPurchaseDepExp = Math.Round(value, 4)
        End Set
    End Property

    Public Property ForecastCASaleDepExp() As Decimal
        Get
            Return mdecForecastCASaleDepExp
        End Get
        Set(ByVal value As Decimal)
            ' This Math.Round overload takes a Decimal and an Integer, so the rounding is done
            ' entirely in Decimal with no conversion to Double.
            mdecForecastCASaleDepExp = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Trimmed before storage. The one-character limit applies to the trimmed text.
    ''' </summary>
    Public Property DepreciationRate() As String
        Get
            Return mstrDepreciationRate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                ' A Nothing assignment stores String.Empty, which passes the one-character limit
                ' because validation compares only against the maximum.
                mstrDepreciationRate = String.Empty
            Else
                mstrDepreciationRate = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trimmed before storage. The one-character limit applies to the trimmed text.
    ''' </summary>
    Public Property ForecastDepreciationRate() As String
        Get
            Return mstrForecastDepreciationRate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrForecastDepreciationRate = String.Empty
            Else
                mstrForecastDepreciationRate = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trimmed before storage. The one-character limit applies to the trimmed text.
    ''' </summary>
    Public Property AccountingMethod() As String
        Get
            Return mstrAccountingMethod
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                ' Assigning Nothing leaves String.Empty, a value that validation accepts for
                ' AccountingMethod.
                mstrAccountingMethod = String.Empty
            Else
                mstrAccountingMethod = value.Trim
            End If
        End Set
    End Property

    Public Property NetSelfEmpIncome() As Decimal
        Get
            Return mdecNetSelfEmpIncome
        End Get
        Set(ByVal value As Decimal)
            ' Negative amounts round by the same rule. -1.23455 stores -1.2346 because 6 is the
            ' even neighbour, and -1.23445 stores -1.2344.
            mdecNetSelfEmpIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property T4GrossIncome() As Decimal
        Get
            Return mdecT4GrossIncome
        End Get
        Set(ByVal value As Decimal)
            mdecT4GrossIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property CPPIncome() As Decimal
        Get
            Return mdecCPPIncome
        End Get
        Set(ByVal value As Decimal)
            ' Each set rounds again. A value read from another rounded field of this record is
            ' already at four places or fewer, so setting it here leaves it unchanged.
            mdecCPPIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property OASIncome() As Decimal
        Get
            Return mdecOASIncome
        End Get
        Set(ByVal value As Decimal)
            mdecOASIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property OASIncomeTaxDeducted() As Decimal
        Get
            Return mdecOASIncomeTaxDeducted
        End Get
        Set(ByVal value As Decimal)
            mdecOASIncomeTaxDeducted = Math.Round(value, 4)
        End Set
    End Property

    Public Property Dividends() As Decimal
        Get
            Return mdecDividends
        End Get
        Set(ByVal value As Decimal)
            mdecDividends = Math.Round(value, 4)
        End Set
    End Property

    Public Property Interest() As Decimal
        Get
            Return mdecInterest
        End Get
        Set(ByVal value As Decimal)
            mdecInterest = Math.Round(value, 4)
        End Set
    End Property

    Public Property TaxableEligibleCapitalGains() As Decimal
        Get
            Return mdecTaxableEligibleCapitalGains
        End Get
        Set(ByVal value As Decimal)
            mdecTaxableEligibleCapitalGains = Math.Round(value, 4)
        End Set
    End Property

    Public Property NetRentalIncome() As Decimal
        Get
            Return mdecNetRentalIncome
        End Get
        Set(ByVal value As Decimal)
            mdecNetRentalIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property NetMiscTaxableIncome() As Decimal
        Get
            Return mdecNetMiscTaxableIncome
        End Get
        Set(ByVal value As Decimal)
            mdecNetMiscTaxableIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property T4CPPContributions() As Decimal
        Get
            Return mdecT4CPPContributions
        End Get
        Set(ByVal value As Decimal)
            mdecT4CPPContributions = Math.Round(value, 4)
        End Set
    End Property

    Public Property T4UnionDues() As Decimal
        Get
            Return mdecT4UnionDues
        End Get
        Set(ByVal value As Decimal)
            mdecT4UnionDues = Math.Round(value, 4)
        End Set
    End Property

    Public Property T4CharitableDonations() As Decimal
        Get
            Return mdecT4CharitableDonations
        End Get
        Set(ByVal value As Decimal)
            mdecT4CharitableDonations = Math.Round(value, 4)
        End Set
    End Property

    Public Property T4IncomeTaxDeductions() As Decimal
        Get
            Return mdecT4IncomeTaxDeductions
        End Get
        Set(ByVal value As Decimal)
            mdecT4IncomeTaxDeductions = Math.Round(value, 4)
        End Set
    End Property

    Public Property CapitalGainExemptionUsed() As Decimal
        Get
            Return mdecCapitalGainExemptionUsed
        End Get
        Set(ByVal value As Decimal)
            mdecCapitalGainExemptionUsed = Math.Round(value, 4)
        End Set
    End Property

    Public Property RRSPIncome() As Decimal
        Get
            Return mdecRRSPIncome
        End Get
        Set(ByVal value As Decimal)
            ' Setting 1234.56789 stores 1234.5679, since the fifth place is above the midpoint.
            mdecRRSPIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property ForecastRRSPIncome() As Decimal
        Get
            Return mdecForecastRRSPIncome
        End Get
        Set(ByVal value As Decimal)
            mdecForecastRRSPIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property PrepaidTaxes() As Decimal
        Get
            Return mdecPrepaidTaxes
        End Get
        Set(ByVal value As Decimal)
            mdecPrepaidTaxes = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalCapitalGainLoss() As Decimal
        Get
            Return mdecTotalCapitalGainLoss
        End Get
        Set(ByVal value As Decimal)
            mdecTotalCapitalGainLoss = Math.Round(value, 4)
        End Set
    End Property

    Public Property CapitalLossThisYear() As Decimal
        Get
            Return mdecCapitalLossThisYear
        End Get
        Set(ByVal value As Decimal)
            mdecCapitalLossThisYear = Math.Round(value, 4)
        End Set
    End Property

    Public Property CapitalLossNextYear() As Decimal
        Get
            Return mdecCapitalLossNextYear
        End Get
        Set(ByVal value As Decimal)
            mdecCapitalLossNextYear = Math.Round(value, 4)
        End Set
    End Property

    Public Property PensionIncomeQual() As Decimal
        Get
            Return mdecPensionIncomeQual
        End Get
        Set(ByVal value As Decimal)
            mdecPensionIncomeQual = Math.Round(value, 4)
        End Set
    End Property

    Public Property PensionIncomeNonQual() As Decimal
        Get
            Return mdecPensionIncomeNonQual
        End Get
        Set(ByVal value As Decimal)
            mdecPensionIncomeNonQual = Math.Round(value, 4)
        End Set
    End Property

    Public Property OtherIncome() As Decimal
        Get
            Return mdecOtherIncome
        End Get
        Set(ByVal value As Decimal)
            mdecOtherIncome = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Only the rounded value that is set is held. Nothing in this class adds up the income fields
    ''' to produce it, so it can differ from the sum of its parts.
    ''' </summary>
    Public Property TotalIncome() As Decimal
        Get
            Return mdecTotalIncome
        End Get
        Set(ByVal value As Decimal)
            mdecTotalIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property RRSPContributions() As Decimal
        Get
            Return mdecRRSPContributions
        End Get
        Set(ByVal value As Decimal)
            mdecRRSPContributions = Math.Round(value, 4)
        End Set
    End Property

    Public Property ForecastRRSPContributions() As Decimal
        Get
            Return mdecForecastRRSPContributions
        End Get
        Set(ByVal value As Decimal)
            mdecForecastRRSPContributions = Math.Round(value, 4)
        End Set
    End Property

    Public Property EarnedIncomeLastYear() As Decimal
        Get
            Return mdecEarnedIncomeLastYear
        End Get
        Set(ByVal value As Decimal)
            ' Rounding is to four places, not two, so a value with three places such as 10.005
            ' stays 10.005 and is not turned into a cents amount.
            mdecEarnedIncomeLastYear = Math.Round(value, 4)
        End Set
    End Property

    Public Property T4PensionAdjustment() As Decimal
        Get
            Return mdecT4PensionAdjustment
        End Get
        Set(ByVal value As Decimal)
            mdecT4PensionAdjustment = Math.Round(value, 4)
        End Set
    End Property

    Public Property UnusedRRSPContributions() As Decimal
        Get
            Return mdecUnusedRRSPContributions
        End Get
        Set(ByVal value As Decimal)
            mdecUnusedRRSPContributions = Math.Round(value, 4)
        End Set
    End Property

    Public Property RRSPContributionsUnclaimed() As Decimal
        Get
            Return mdecRRSPContributionsUnclaimed
        End Get
        Set(ByVal value As Decimal)
            mdecRRSPContributionsUnclaimed = Math.Round(value, 4)
        End Set
    End Property

    Public Property RRSPContributionsClaimed() As Decimal
        Get
            Return mdecRRSPContributionsClaimed
        End Get
        Set(ByVal value As Decimal)
            mdecRRSPContributionsClaimed = Math.Round(value, 4)
        End Set
    End Property

    Public Property UnionDues() As Decimal
        Get
            Return mdecUnionDues
        End Get
        Set(ByVal value As Decimal)
            mdecUnionDues = Math.Round(value, 4)
        End Set
    End Property

    Public Property ChildCareExp() As Decimal
        Get
            Return mdecChildCareExp
        End Get
        Set(ByVal value As Decimal)
            mdecChildCareExp = Math.Round(value, 4)
        End Set
    End Property

    Public Property CarryingCharges() As Decimal
        Get
            Return mdecCarryingCharges
        End Get
        Set(ByVal value As Decimal)
            mdecCarryingCharges = Math.Round(value, 4)
        End Set
    End Property

    Public Property SocialBenefitsRepaidOAS() As Decimal
        Get
            Return mdecSocialBenefitsRepaidOAS
        End Get
        Set(ByVal value As Decimal)
            mdecSocialBenefitsRepaidOAS = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalSocialBenefitsRepaid() As Decimal
        Get
            Return mdecTotalSocialBenefitsRepaid
        End Get
        Set(ByVal value As Decimal)
            mdecTotalSocialBenefitsRepaid = Math.Round(value, 4)
        End Set
    End Property

    Public Property OtherTaxDeductions() As Decimal
        Get
            Return mdecOtherTaxDeductions
        End Get
        Set(ByVal value As Decimal)
            mdecOtherTaxDeductions = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalOtherDeductions() As Decimal
        Get
            Return mdecTotalOtherDeductions
        End Get
        Set(ByVal value As Decimal)
            mdecTotalOtherDeductions = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Held as set, after rounding to four places. No field in this class is derived from another.
    ''' </summary>
    Public Property NetIncome() As Decimal
        Get
            Return mdecNetIncome
        End Get
        Set(ByVal value As Decimal)
            mdecNetIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property AvailableCGDeduction() As Decimal
        Get
            Return mdecAvailableCGDeduction
        End Get
        Set(ByVal value As Decimal)
            mdecAvailableCGDeduction = Math.Round(value, 4)
        End Set
    End Property

    Public Property CGDeduction() As Decimal
        Get
            Return mdecCGDeduction
        End Get
        Set(ByVal value As Decimal)
            mdecCGDeduction = Math.Round(value, 4)
        End Set
    End Property

    Public Property OtherRefundableDeductions() As Decimal
        Get
            Return mdecOtherRefundableDeductions
        End Get
        Set(ByVal value As Decimal)
            mdecOtherRefundableDeductions = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Held as set, after rounding. Validation checks only its range, not its relation to NetIncome
    ''' or the deductions.
    ''' </summary>
    Public Property TaxableIncome() As Decimal
        Get
            Return mdecTaxableIncome
        End Get
        Set(ByVal value As Decimal)
            mdecTaxableIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property SpouseNetIncome() As Decimal
        Get
            Return mdecSpouseNetIncome
        End Get
        Set(ByVal value As Decimal)
            mdecSpouseNetIncome = Math.Round(value, 4)
        End Set
    End Property

    Public Property TuitionFees() As Decimal
        Get
            Return mdecTuitionFees
        End Get
        Set(ByVal value As Decimal)
            mdecTuitionFees = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Stored without a range check. A negative value is held until validation rejects it.
    ''' </summary>
    Public Property MonthsFullTimeAtSchool() As Integer
        Get
            Return mintMonthsFullTimeAtSchool
        End Get
        Set(ByVal value As Integer)
            ' Stores the value unchanged. Thirteen is held as 13 and later passes, because no
            ' check ties this count to the months in a year.
            mintMonthsFullTimeAtSchool = value
        End Set
    End Property

    ''' <summary>
    ''' Stored without a range check, like the full-time months.
    ''' </summary>
    Public Property MonthsPartTimeAtSchool() As Integer
        Get
            Return mintMonthsPartTimeAtSchool
        End Get
        Set(ByVal value As Integer)
            mintMonthsPartTimeAtSchool = value
        End Set
    End Property

    Public Property OtherCharitableDonations() As Decimal
        Get
            Return mdecOtherCharitableDonations
        End Get
        Set(ByVal value As Decimal)
            mdecOtherCharitableDonations = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalMedicalExpenses() As Decimal
        Get
            Return mdecTotalMedicalExpenses
        End Get
        Set(ByVal value As Decimal)
            ' Math.Round does not clamp. A value such as 123456789.12 is stored in full and is
            ' rejected only at validation, with 4752.
            mdecTotalMedicalExpenses = Math.Round(value, 4)
        End Set
    End Property

    Public Property DisabilityAmount() As Decimal
        Get
            Return mdecDisabilityAmount
        End Get
        Set(ByVal value As Decimal)
            mdecDisabilityAmount = Math.Round(value, 4)
        End Set
    End Property

    Public Property CPPOverpayment() As Decimal
        Get
            Return mdecCPPOverpayment
        End Get
        Set(ByVal value As Decimal)
            mdecCPPOverpayment = Math.Round(value, 4)
        End Set
    End Property

    Public Property CPPPayable() As Decimal
        Get
            Return mdecCPPPayable
        End Get
        Set(ByVal value As Decimal)
            mdecCPPPayable = Math.Round(value, 4)
        End Set
    End Property

    Public Property ClaimableTuitionFees() As Decimal
        Get
            Return mdecClaimableTuitionFees
        End Get
        Set(ByVal value As Decimal)
            mdecClaimableTuitionFees = Math.Round(value, 4)
        End Set
    End Property

    Public Property AllowableMedicalExp() As Decimal
        Get
            Return mdecAllowableMedicalExp
        End Get
        Set(ByVal value As Decimal)
            mdecAllowableMedicalExp = Math.Round(value, 4)
        End Set
    End Property

    Public Property OtherNonRefundableCredits() As Decimal
        Get
            Return mdecOtherNonRefundableCredits
        End Get
        Set(ByVal value As Decimal)
            mdecOtherNonRefundableCredits = Math.Round(value, 4)
        End Set
    End Property

    Public Property AllowableCharitableDonations() As Decimal
        Get
            Return mdecAllowableCharitableDonations
        End Get
        Set(ByVal value As Decimal)
            mdecAllowableCharitableDonations = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalNonRefundableCredits() As Decimal
        Get
            Return mdecTotalNonRefundableCredits
        End Get
        Set(ByVal value As Decimal)
            mdecTotalNonRefundableCredits = Math.Round(value, 4)
        End Set
    End Property

    Public Property FederalDividendTaxCredit() As Decimal
        Get
            Return mdecFederalDividendTaxCredit
        End Get
        Set(ByVal value As Decimal)
            mdecFederalDividendTaxCredit = Math.Round(value, 4)
        End Set
    End Property

    Public Property BasicFederalTax() As Decimal
        Get
            Return mdecBasicFederalTax
        End Get
        Set(ByVal value As Decimal)
            mdecBasicFederalTax = Math.Round(value, 4)
        End Set
    End Property

    Public Property FederalPoliticalContribution() As Decimal
        Get
            Return mdecFederalPoliticalContribution
        End Get
        Set(ByVal value As Decimal)
            mdecFederalPoliticalContribution = Math.Round(value, 4)
        End Set
    End Property

    Public Property InvestmentTaxCredit() As Decimal
        Get
            Return mdecInvestmentTaxCredit
        End Get
        Set(ByVal value As Decimal)
            mdecInvestmentTaxCredit = Math.Round(value, 4)
        End Set
    End Property

    Public Property OtherFederalCredits() As Decimal
        Get
            Return mdecOtherFederalCredits
        End Get
        Set(ByVal value As Decimal)
            mdecOtherFederalCredits = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalLessOtherFederalCredits() As Decimal
        Get
            Return mdecTotalLessOtherFederalCredits
        End Get
        Set(ByVal value As Decimal)
            mdecTotalLessOtherFederalCredits = Math.Round(value, 4)
        End Set
    End Property

    Public Property FederalIndividualSurtax() As Decimal
        Get
            Return mdecFederalIndividualSurtax
        End Get
        Set(ByVal value As Decimal)
            mdecFederalIndividualSurtax = Math.Round(value, 4)
        End Set
    End Property

    Public Property ProvincialTaxCreditsRebates() As Decimal
        Get
            Return mdecProvincialTaxCreditsRebates
        End Get
        Set(ByVal value As Decimal)
            mdecProvincialTaxCreditsRebates = Math.Round(value, 4)
        End Set
    End Property

    Public Property NetProvincialTaxPayable() As Decimal
        Get
            Return mdecNetProvincialTaxPayable
        End Get
        Set(ByVal value As Decimal)
            mdecNetProvincialTaxPayable = Math.Round(value, 4)
        End Set
    End Property

    Public Property CPPPayableSocialBenefitsRepayment() As Decimal
        Get
            Return mdecCPPPayableSocialBenefitsRepayment
        End Get
        Set(ByVal value As Decimal)
            mdecCPPPayableSocialBenefitsRepayment = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalTaxesPayable() As Decimal
        Get
            Return mdecTotalTaxesPayable
        End Get
        Set(ByVal value As Decimal)
            mdecTotalTaxesPayable = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalPrepaidTaxes() As Decimal
        Get
            Return mdecTotalPrepaidTaxes
        End Get
        Set(ByVal value As Decimal)
            mdecTotalPrepaidTaxes = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalOverpayments() As Decimal
        Get
            Return mdecTotalOverpayments
        End Get
        Set(ByVal value As Decimal)
            mdecTotalOverpayments = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalOtherCredits() As Decimal
        Get
            Return mdecTotalOtherCredits
        End Get
        Set(ByVal value As Decimal)
            mdecTotalOtherCredits = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Held as set, after rounding, and may be negative down to -99999999.99. No value here is
    ''' derived from the tax and prepaid fields.
    ''' </summary>
    Public Property BalanceDue() As Decimal
        Get
            Return mdecBalanceDue
        End Get
        Set(ByVal value As Decimal)
            mdecBalanceDue = Math.Round(value, 4)
        End Set
    End Property

    Public Property EIBenefits() As Decimal
        Get
            Return mdecEIBenefits
        End Get
        Set(ByVal value As Decimal)
            mdecEIBenefits = Math.Round(value, 4)
        End Set
    End Property

    Public Property T4EIContributions() As Decimal
        Get
            Return mdecT4EIContributions
        End Get
        Set(ByVal value As Decimal)
            mdecT4EIContributions = Math.Round(value, 4)
        End Set
    End Property

    Public Property SocialBenefitsRepaidEI() As Decimal
        Get
            Return mdecSocialBenefitsRepaidEI
        End Get
        Set(ByVal value As Decimal)
            mdecSocialBenefitsRepaidEI = Math.Round(value, 4)
        End Set
    End Property

    Public Property EICalculatedOverpayment() As Decimal
        Get
            Return mdecEICalculatedOverpayment
        End Get
        Set(ByVal value As Decimal)
            mdecEICalculatedOverpayment = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalFedNonRefundableCredits() As Decimal
        Get
            Return mdecTotalFedNonRefundableCredits
        End Get
        Set(ByVal value As Decimal)
            mdecTotalFedNonRefundableCredits = Math.Round(value, 4)
        End Set
    End Property

    Public Property TotalProvNonRefundableCredits() As Decimal
        Get
            Return mdecTotalProvNonRefundableCredits
        End Get
        Set(ByVal value As Decimal)
            mdecTotalProvNonRefundableCredits = Math.Round(value, 4)
        End Set
    End Property

    Public Property QuebecAbatement() As Decimal
        Get
            Return mdecQuebecAbatement
        End Get
        Set(ByVal value As Decimal)
            mdecQuebecAbatement = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Stored without a range check. The range of 0 to 99999999 is enforced only at validation.
    ''' </summary>
    Public Property NumberOfDependants() As Integer
        Get
            Return mintNumberOfDependants
        End Get
        Set(ByVal value As Integer)
            ' For example, 2 is stored and returned as 2 and passes validation, since it lies
            ' inside 0 to 99999999.
            mintNumberOfDependants = value
        End Set
    End Property

    Public Property HealthServicesFundDue() As Decimal
        Get
            Return mdecHealthServicesFundDue
        End Get
        Set(ByVal value As Decimal)
            mdecHealthServicesFundDue = Math.Round(value, 4)
        End Set
    End Property

    Public Property PrescriptionDrugPlanPremium() As Decimal
        Get
            Return mdecPrescriptionDrugPlanPremium
        End Get
        Set(ByVal value As Decimal)
            ' The last Decimal property. Clone later copies the rounded value as stored, so a copy
            ' never holds more than four places unless the constructor set the field.
            mdecPrescriptionDrugPlanPremium = Math.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Checks the fields roughly in declaration order and returns False at the first failure. Only
    ''' that one error is recorded, so a record with several bad fields reports just the earliest.
    ''' Moving a check changes which error the caller sees first. Error 4754 marks a wrong-length
    ''' key, 3033 a missing FiscalYearID, 3018 a fiscal year not found, 3014 a string too long, 3029
    ''' a province not in the table, and 4752 a value out of range. Only 4752 passes the minimum and
    ''' maximum; the others pass empty strings.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' RowID may be empty; otherwise it must be exactly 36 characters, so 35 or 37 fails with
        ' 4754. Len of a Nothing string is 0 in Visual Basic, so an unset value counts as empty
        ' and passes. The non-short-circuit And evaluates both Len calls, which has no side
        ' effect.
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            ' SetError receives the code, the field number and the field name. The two bound
            ' arguments are empty because a length rule has no minimum or maximum to report.
            Call glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            ' Returning here leaves every later field unchecked, so a bad RowID hides any other
            ' error in the record.
            Return False
        End If

        ' Same empty-or-36 rule as RowID. TaxForecasterID is also the key for delete, so a
        ' wrong-length value passes this check only if it is empty.
        If (Len(mstrTaxForecasterID) <> 0) And (Len(mstrTaxForecasterID) <> 36) Then
            ' With a valid RowID, a 20-character TaxForecasterID stops validation here with 4754.
            Call glbError.SetError(4754, menmFields.TaxForecasterID, "TaxForecasterID", "", "")
            Return False
        End If

        ' The format check runs before the required check and the lookup. An empty value passes
        ' here and is caught just below with 3033. A non-empty value of the wrong length stops
        ' here with 4754, so the lookup is only ever attempted with a 36-character ID.
        If (Len(mstrFiscalYearID) <> 0) And (Len(mstrFiscalYearID) <> 36) Then
            ' For example, an ID of 35 characters is reported here, and the fiscal-year lookup
            ' does not run in this call.
            Call glbError.SetError(4754, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If

        ' Field FiscalYearID: must be specified
        If mstrFiscalYearID = String.Empty Then
            ' This check must stay ahead of the lookup below. GetFiscalYear returns Nothing for an
            ' empty ID, so without this check an empty value would be reported as 3018 (not found)
            ' instead of 3033 (not specified). In Visual Basic a Nothing string compares equal to
            ' String.Empty, so a FiscalYearID left as Nothing by the parameterised constructor
            ' also stops here.
            Call glbError.SetError(3033, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If

        ' Foreign key FiscalYearID must exist in lookup table
        If Me.GetFiscalYear Is Nothing Then
            ' Each validation call looks the fiscal year up again through prvGXFiscalYears;
            ' nothing in this class keeps the result. The check is reached only with a non-empty,
            ' 36-character ID, because the two checks above return first.
            Call glbError.SetError(3018, menmFields.FiscalYearID, "FiscalYearID", "", "")
            ' A Nothing result from GetByKey is the only case treated as not found. A returned
            ' object passes whatever its own fields hold.
            Return False
        End If

        ' The limit of 60 applies to the stored value. When set through Name, that value is
        ' already trimmed, so "ab" with three spaces on each side is stored as "ab" with length 2.
        ' No rule requires a name, so an empty one passes.
        If Len(mstrName) > mcintNameMaxLength Then
            ' Reported with 3014 and empty bound arguments. The limit of 60 itself is not passed
            ' to SetError.
            Call glbError.SetError(3014, menmFields.Name, "Name", "", "")
            Return False
        End If

        If (Len(mstrName) < 0) Then
            Call glbError.SetError(4751, menmFields.Name, "Name", "", "")
            Return False
        End If

        ' Field ProvinceOfResidence: value must exist in ST table
        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrProvinceOfResidence)) Then
            ' This is the only string field checked against the static table, using the Province
            ' category. It applies no length limit of its own. Whatever the table accepts passes,
            ' and anything else fails with 3029.
            Call glbError.SetError(3029, menmFields.ProvinceOfResidence, "ProvinceOfResidence", "", "")
            Return False
        End If

        ' YearOfBirth is accepted from 1900 to 2999 inclusive, so 1899 and 3000 fail. The bounds
        ' reach the error as "1900" and "2999". The default of 0 from either constructor left
        ' unset fails here.
        If mintYearOfBirth < mcintYearOfBirthMinValue Or _
               mintYearOfBirth > mcintYearOfBirthMaxValue Then
            ' 1899 fails the < test and 3000 fails the > test. Both make the same call with the
            ' same bounds, so the error does not say which end was crossed.
            Call glbError.SetError(4752, menmFields.YearOfBirth, "YearOfBirth", _
                                   mcintYearOfBirthMinValue.ToString, mcintYearOfBirthMaxValue.ToString)
            Return False
        End If

        ' At most one character after trimming. A value set as " x " is stored as "x" and passes.
        ' An empty value passes.
        If Len(mstrMaritalStatus) > mcintMaritalStatusMaxLength Then
            ' "MS" stored through the property has length 2 and fails here, before any money field
            ' is examined.
            Call glbError.SetError(3014, menmFields.MaritalStatus, "MaritalStatus", "", "")
            Return False
        End If

        If (Len(mstrMaritalStatus) < 0) Then
            Call glbError.SetError(4751, menmFields.MaritalStatus, "MaritalStatus", "", "")
            Return False
        End If

        ' Pattern for every range check that follows. The bounds are inclusive, so exactly
        ' -99999999.99 and 99999999.99 pass. Error 4752 also receives the minimum and maximum as
        ' text, made with Decimal.ToString under the current culture. In a culture that writes a
        ' decimal comma, the maximum appears as 99999999,99. Or is not short-circuit, so both
        ' comparisons always run.
        If mdecForecastIncome < mcdecForecastIncomeMinValue Or _
               mdecForecastIncome > mcdecForecastIncomeMaxValue Then
            ' Reached only when every key, string and year check above has passed, so
            ' ForecastIncome is the first money field a caller can see rejected.
            Call glbError.SetError(4752, menmFields.ForecastIncome, "ForecastIncome", _
                                   mcdecForecastIncomeMinValue.ToString, mcdecForecastIncomeMaxValue.ToString)
            Return False
        End If

        If mdecForecastExpense < mcdecForecastExpenseMinValue Or _
               mdecForecastExpense > mcdecForecastExpenseMaxValue Then
            ' With ForecastIncome in range, a ForecastExpense of -100000000 fails here because it
            ' is below -99999999.99.
            Call glbError.SetError(4752, menmFields.ForecastExpense, "ForecastExpense", _
                                   mcdecForecastExpenseMinValue.ToString, mcdecForecastExpenseMaxValue.ToString)
            Return False
        End If

        ' At most four characters after trimming. An empty value passes.
        If Len(mstrForecastCAClass) > mcintForecastCAClassMaxLength Then
            ' "ABCDE" has length 5 and fails here with 3014.
            Call glbError.SetError(3014, menmFields.ForecastCAClass, "ForecastCAClass", "", "")
            Return False
        End If

        If (Len(mstrForecastCAClass) < 0) Then
            Call glbError.SetError(4751, menmFields.ForecastCAClass, "ForecastCAClass", "", "")
            Return False
        End If

        If mdecForecastCAPurchaseCost < mcdecForecastCAPurchaseCostMinValue Or _
               mdecForecastCAPurchaseCost > mcdecForecastCAPurchaseCostMaxValue Then
            ' A purchase cost of 150000000 stops validation here, and ForecastCASaleProceeds and
            ' the fields after it are not examined in this call.
            Call glbError.SetError(4752, menmFields.ForecastCAPurchaseCost, "ForecastCAPurchaseCost", _
                                   mcdecForecastCAPurchaseCostMinValue.ToString, mcdecForecastCAPurchaseCostMaxValue.ToString)
            Return False
        End If

        If mdecForecastCASaleProceeds < mcdecForecastCASaleProceedsMinValue Or _
               mdecForecastCASaleProceeds > mcdecForecastCASaleProceedsMaxValue Then
            ' ForecastCASaleProceeds is not compared with ForecastCAPurchaseCost. A sale amount
            ' larger than the cost passes as long as each stays within its own range.
            Call glbError.SetError(4752, menmFields.ForecastCASaleProceeds, "ForecastCASaleProceeds", _
                                   mcdecForecastCASaleProceedsMinValue.ToString, mcdecForecastCASaleProceedsMaxValue.ToString)
            Return False
        End If

        If mdecForecastCAPurchaseDepExp < mcdecForecastCAPurchaseDepExpMinValue Or _
               mdecForecastCAPurchaseDepExp > mcdecForecastCAPurchaseDepExpMaxValue Then
            ' For example, -99999999.995 set through the property keeps its value after rounding
            ' to four places, stays below the minimum of -99999999.99, and is rejected here.
            Call glbError.SetError(4752, menmFields.ForecastCAPurchaseDepExp, "ForecastCAPurchaseDepExp", _
                                   mcdecForecastCAPurchaseDepExpMinValue.ToString, mcdecForecastCAPurchaseDepExpMaxValue.ToString)
            Return False
        End If

        If mdecForecastCASaleDepExp < mcdecForecastCASaleDepExpMinValue Or _
               mdecForecastCASaleDepExp > mcdecForecastCASaleDepExpMaxValue Then
            ' Last of the four ForecastCA amounts. The purchase and sale depreciation values are
            ' checked separately and are not added together anywhere in this class.
            Call glbError.SetError(4752, menmFields.ForecastCASaleDepExp, "ForecastCASaleDepExp", _
                                   mcdecForecastCASaleDepExpMinValue.ToString, mcdecForecastCASaleDepExpMaxValue.ToString)
            Return False
        End If

        ' At most one character after trimming. The field is text, so no numeric check applies.
        If Len(mstrDepreciationRate) > mcintDepreciationRateMaxLength Then
            ' A value such as "10" has length 2 and is rejected here, before
            ' ForecastDepreciationRate is looked at.
            Call glbError.SetError(3014, menmFields.DepreciationRate, "DepreciationRate", "", "")
            Return False
        End If

        If (Len(mstrDepreciationRate) < 0) Then
            Call glbError.SetError(4751, menmFields.DepreciationRate, "DepreciationRate", "", "")
            Return False
        End If

        ' Same one-character limit as DepreciationRate. The two fields are checked separately.
        If Len(mstrForecastDepreciationRate) > mcintForecastDepreciationRateMaxLength Then
            ' Reached only after DepreciationRate is within its limit, so a bad
            ' ForecastDepreciationRate is reported only once the earlier field passes.
            Call glbError.SetError(3014, menmFields.ForecastDepreciationRate, "ForecastDepreciationRate", "", "")
            Return False
        End If

        If (Len(mstrForecastDepreciationRate) < 0) Then
            Call glbError.SetError(4751, menmFields.ForecastDepreciationRate, "ForecastDepreciationRate", "", "")
            Return False
        End If

        ' At most one character after trimming. An empty value passes.
        If Len(mstrAccountingMethod) > mcintAccountingMethodMaxLength Then
            ' With all earlier checks passed, "AB" fails here with 3014, while "A" or an empty
            ' value continues to the money fields.
            Call glbError.SetError(3014, menmFields.AccountingMethod, "AccountingMethod", "", "")
            Return False
        End If

        If (Len(mstrAccountingMethod) < 0) Then
            Call glbError.SetError(4751, menmFields.AccountingMethod, "AccountingMethod", "", "")
            Return False
        End If

        If mdecNetSelfEmpIncome < mcdecNetSelfEmpIncomeMinValue Or _
               mdecNetSelfEmpIncome > mcdecNetSelfEmpIncomeMaxValue Then
            ' NetSelfEmpIncome is not derived from ForecastIncome or ForecastExpense. A value of 0
            ' passes with any income and expense amounts that are in range.
            Call glbError.SetError(4752, menmFields.NetSelfEmpIncome, "NetSelfEmpIncome", _
                                   mcdecNetSelfEmpIncomeMinValue.ToString, mcdecNetSelfEmpIncomeMaxValue.ToString)
            Return False
        End If

        If mdecT4GrossIncome < mcdecT4GrossIncomeMinValue Or _
               mdecT4GrossIncome > mcdecT4GrossIncomeMaxValue Then
            ' If T4GrossIncome and CPPIncome are both out of range, this earlier check wins and
            ' only T4GrossIncome is recorded.
            Call glbError.SetError(4752, menmFields.T4GrossIncome, "T4GrossIncome", _
                                   mcdecT4GrossIncomeMinValue.ToString, mcdecT4GrossIncomeMaxValue.ToString)
            Return False
        End If

        If mdecCPPIncome < mcdecCPPIncomeMinValue Or _
               mdecCPPIncome > mcdecCPPIncomeMaxValue Then
            ' A negative amount such as -2500 passes. The shared range is symmetric, so sign alone
            ' does not cause a failure.
            Call glbError.SetError(4752, menmFields.CPPIncome, "CPPIncome", _
                                   mcdecCPPIncomeMinValue.ToString, mcdecCPPIncomeMaxValue.ToString)
            Return False
        End If

        If mdecOASIncome < mcdecOASIncomeMinValue Or _
               mdecOASIncome > mcdecOASIncomeMaxValue Then
            ' OASIncome and OASIncomeTaxDeducted are checked separately, so a deduction larger
            ' than the income still passes.
            Call glbError.SetError(4752, menmFields.OASIncome, "OASIncome", _
                                   mcdecOASIncomeMinValue.ToString, mcdecOASIncomeMaxValue.ToString)
            Return False
        End If

        If mdecOASIncomeTaxDeducted < mcdecOASIncomeTaxDeductedMinValue Or _
               mdecOASIncomeTaxDeducted > mcdecOASIncomeTaxDeductedMaxValue Then
            Call glbError.SetError(4752, menmFields.OASIncomeTaxDeducted, "OASIncomeTaxDeducted", _
                                   mcdecOASIncomeTaxDeductedMinValue.ToString, mcdecOASIncomeTaxDeductedMaxValue.ToString)
            Return False
        End If

        If mdecDividends < mcdecDividendsMinValue Or _
               mdecDividends > mcdecDividendsMaxValue Then
            ' Dividends of 99999999.99 pass and 100000000 fails. The comparison uses the stored
            ' value, which the property has already rounded to four places.
            Call glbError.SetError(4752, menmFields.Dividends, "Dividends", _
                                   mcdecDividendsMinValue.ToString, mcdecDividendsMaxValue.ToString)
            Return False
        End If

        If mdecInterest < mcdecInterestMinValue Or _
               mdecInterest > mcdecInterestMaxValue Then
            ' Interest is checked after Dividends and before TaxableEligibleCapitalGains, so of
            ' those three only the first out-of-range value reaches glbError.
            Call glbError.SetError(4752, menmFields.Interest, "Interest", _
                                   mcdecInterestMinValue.ToString, mcdecInterestMaxValue.ToString)
            Return False
        End If

        If mdecTaxableEligibleCapitalGains < mcdecTaxableEligibleCapitalGainsMinValue Or _
               mdecTaxableEligibleCapitalGains > mcdecTaxableEligibleCapitalGainsMaxValue Then
            Call glbError.SetError(4752, menmFields.TaxableEligibleCapitalGains, "TaxableEligibleCapitalGains", _
                                   mcdecTaxableEligibleCapitalGainsMinValue.ToString, mcdecTaxableEligibleCapitalGainsMaxValue.ToString)
            Return False
        End If

        If mdecNetRentalIncome < mcdecNetRentalIncomeMinValue Or _
               mdecNetRentalIncome > mcdecNetRentalIncomeMaxValue Then
            ' NetRentalIncome may be negative down to -99999999.99, because its minimum is the
            ' same as that of the other money fields.
            Call glbError.SetError(4752, menmFields.NetRentalIncome, "NetRentalIncome", _
                                   mcdecNetRentalIncomeMinValue.ToString, mcdecNetRentalIncomeMaxValue.ToString)
            Return False
        End If

        If mdecNetMiscTaxableIncome < mcdecNetMiscTaxableIncomeMinValue Or _
               mdecNetMiscTaxableIncome > mcdecNetMiscTaxableIncomeMaxValue Then
            Call glbError.SetError(4752, menmFields.NetMiscTaxableIncome, "NetMiscTaxableIncome", _
                                   mcdecNetMiscTaxableIncomeMinValue.ToString, mcdecNetMiscTaxableIncomeMaxValue.ToString)
            Return False
        End If

        If mdecT4CPPContributions < mcdecT4CPPContributionsMinValue Or _
               mdecT4CPPContributions > mcdecT4CPPContributionsMaxValue Then
            ' T4CPPContributions is not compared with CPPPayable or CPPOverpayment. Each of the
            ' three is range-checked on its own.
            Call glbError.SetError(4752, menmFields.T4CPPContributions, "T4CPPContributions", _
                                   mcdecT4CPPContributionsMinValue.ToString, mcdecT4CPPContributionsMaxValue.ToString)
            Return False
        End If

        If mdecT4UnionDues < mcdecT4UnionDuesMinValue Or _
               mdecT4UnionDues > mcdecT4UnionDuesMaxValue Then
            Call glbError.SetError(4752, menmFields.T4UnionDues, "T4UnionDues", _
                                   mcdecT4UnionDuesMinValue.ToString, mcdecT4UnionDuesMaxValue.ToString)
            Return False
        End If

        If mdecT4CharitableDonations < mcdecT4CharitableDonationsMinValue Or _
               mdecT4CharitableDonations > mcdecT4CharitableDonationsMaxValue Then
            ' T4CharitableDonations, OtherCharitableDonations and AllowableCharitableDonations are
            ' checked separately, and no rule makes the allowable amount depend on the other two.
            Call glbError.SetError(4752, menmFields.T4CharitableDonations, "T4CharitableDonations", _
                                   mcdecT4CharitableDonationsMinValue.ToString, mcdecT4CharitableDonationsMaxValue.ToString)
            Return False
        End If

        If mdecT4IncomeTaxDeductions < mcdecT4IncomeTaxDeductionsMinValue Or _
               mdecT4IncomeTaxDeductions > mcdecT4IncomeTaxDeductionsMaxValue Then
            Call glbError.SetError(4752, menmFields.T4IncomeTaxDeductions, "T4IncomeTaxDeductions", _
                                   mcdecT4IncomeTaxDeductionsMinValue.ToString, mcdecT4IncomeTaxDeductionsMaxValue.ToString)
            Return False
        End If

        If mdecCapitalGainExemptionUsed < mcdecCapitalGainExemptionUsedMinValue Or _
               mdecCapitalGainExemptionUsed > mcdecCapitalGainExemptionUsedMaxValue Then
            ' CapitalGainExemptionUsed is not compared with AvailableCGDeduction or CGDeduction,
            ' which are range-checked much later in this function.
            Call glbError.SetError(4752, menmFields.CapitalGainExemptionUsed, "CapitalGainExemptionUsed", _
                                   mcdecCapitalGainExemptionUsedMinValue.ToString, mcdecCapitalGainExemptionUsedMaxValue.ToString)
            Return False
        End If

        If mdecRRSPIncome < mcdecRRSPIncomeMinValue Or _
               mdecRRSPIncome > mcdecRRSPIncomeMaxValue Then
            Call glbError.SetError(4752, menmFields.RRSPIncome, "RRSPIncome", _
                                   mcdecRRSPIncomeMinValue.ToString, mcdecRRSPIncomeMaxValue.ToString)
            Return False
        End If

        If mdecForecastRRSPIncome < mcdecForecastRRSPIncomeMinValue Or _
               mdecForecastRRSPIncome > mcdecForecastRRSPIncomeMaxValue Then
            ' ForecastRRSPIncome and RRSPIncome share the same range and are checked one after the
            ' other, so an out-of-range RRSPIncome hides this one.
            Call glbError.SetError(4752, menmFields.ForecastRRSPIncome, "ForecastRRSPIncome", _
                                   mcdecForecastRRSPIncomeMinValue.ToString, mcdecForecastRRSPIncomeMaxValue.ToString)
            Return False
        End If

        If mdecPrepaidTaxes < mcdecPrepaidTaxesMinValue Or _
               mdecPrepaidTaxes > mcdecPrepaidTaxesMaxValue Then
            ' PrepaidTaxes and TotalPrepaidTaxes are independent fields. The total is checked much
            ' later and need not equal this amount.
            Call glbError.SetError(4752, menmFields.PrepaidTaxes, "PrepaidTaxes", _
                                   mcdecPrepaidTaxesMinValue.ToString, mcdecPrepaidTaxesMaxValue.ToString)
            Return False
        End If

        If mdecTotalCapitalGainLoss < mcdecTotalCapitalGainLossMinValue Or _
               mdecTotalCapitalGainLoss > mcdecTotalCapitalGainLossMaxValue Then
            ' A net loss such as -12000 passes, since only its size against the shared range is
            ' tested.
            Call glbError.SetError(4752, menmFields.TotalCapitalGainLoss, "TotalCapitalGainLoss", _
                                   mcdecTotalCapitalGainLossMinValue.ToString, mcdecTotalCapitalGainLossMaxValue.ToString)
            Return False
        End If

        If mdecCapitalLossThisYear < mcdecCapitalLossThisYearMinValue Or _
               mdecCapitalLossThisYear > mcdecCapitalLossThisYearMaxValue Then
            Call glbError.SetError(4752, menmFields.CapitalLossThisYear, "CapitalLossThisYear", _
                                   mcdecCapitalLossThisYearMinValue.ToString, mcdecCapitalLossThisYearMaxValue.ToString)
            Return False
        End If

        If mdecCapitalLossNextYear < mcdecCapitalLossNextYearMinValue Or _
               mdecCapitalLossNextYear > mcdecCapitalLossNextYearMaxValue Then
            ' CapitalLossThisYear and CapitalLossNextYear are not compared with each other, and
            ' either one may be the larger.
            Call glbError.SetError(4752, menmFields.CapitalLossNextYear, "CapitalLossNextYear", _
                                   mcdecCapitalLossNextYearMinValue.ToString, mcdecCapitalLossNextYearMaxValue.ToString)
            Return False
        End If

        If mdecPensionIncomeQual < mcdecPensionIncomeQualMinValue Or _
               mdecPensionIncomeQual > mcdecPensionIncomeQualMaxValue Then
            Call glbError.SetError(4752, menmFields.PensionIncomeQual, "PensionIncomeQual", _
                                   mcdecPensionIncomeQualMinValue.ToString, mcdecPensionIncomeQualMaxValue.ToString)
            Return False
        End If

        If mdecPensionIncomeNonQual < mcdecPensionIncomeNonQualMinValue Or _
               mdecPensionIncomeNonQual > mcdecPensionIncomeNonQualMaxValue Then
            ' The two pension amounts are checked one after the other and are not added together.
            Call glbError.SetError(4752, menmFields.PensionIncomeNonQual, "PensionIncomeNonQual", _
                                   mcdecPensionIncomeNonQualMinValue.ToString, mcdecPensionIncomeNonQualMaxValue.ToString)
            Return False
        End If

        If mdecOtherIncome < mcdecOtherIncomeMinValue Or _
               mdecOtherIncome > mcdecOtherIncomeMaxValue Then
            Call glbError.SetError(4752, menmFields.OtherIncome, "OtherIncome", _
                                   mcdecOtherIncomeMinValue.ToString, mcdecOtherIncomeMaxValue.ToString)
            Return False
        End If

        If mdecTotalIncome < mcdecTotalIncomeMinValue Or _
               mdecTotalIncome > mcdecTotalIncomeMaxValue Then
            ' TotalIncome comes after the income fields declared before it, so an out-of-range
            ' component is reported ahead of an out-of-range total.
            Call glbError.SetError(4752, menmFields.TotalIncome, "TotalIncome", _
                                   mcdecTotalIncomeMinValue.ToString, mcdecTotalIncomeMaxValue.ToString)
            Return False
        End If

        If mdecRRSPContributions < mcdecRRSPContributionsMinValue Or _
               mdecRRSPContributions > mcdecRRSPContributionsMaxValue Then
            Call glbError.SetError(4752, menmFields.RRSPContributions, "RRSPContributions", _
                                   mcdecRRSPContributionsMinValue.ToString, mcdecRRSPContributionsMaxValue.ToString)
            Return False
        End If

        If mdecForecastRRSPContributions < mcdecForecastRRSPContributionsMinValue Or _
               mdecForecastRRSPContributions > mcdecForecastRRSPContributionsMaxValue Then
            Call glbError.SetError(4752, menmFields.ForecastRRSPContributions, "ForecastRRSPContributions", _
                                   mcdecForecastRRSPContributionsMinValue.ToString, mcdecForecastRRSPContributionsMaxValue.ToString)
            Return False
        End If

        If mdecEarnedIncomeLastYear < mcdecEarnedIncomeLastYearMinValue Or _
               mdecEarnedIncomeLastYear > mcdecEarnedIncomeLastYearMaxValue Then
            ' EarnedIncomeLastYear is only range-checked. No relation to RRSPContributions or
            ' ForecastRRSPContributions is enforced.
            Call glbError.SetError(4752, menmFields.EarnedIncomeLastYear, "EarnedIncomeLastYear", _
                                   mcdecEarnedIncomeLastYearMinValue.ToString, mcdecEarnedIncomeLastYearMaxValue.ToString)
            Return False
        End If

        If mdecT4PensionAdjustment < mcdecT4PensionAdjustmentMinValue Or _
               mdecT4PensionAdjustment > mcdecT4PensionAdjustmentMaxValue Then
            Call glbError.SetError(4752, menmFields.T4PensionAdjustment, "T4PensionAdjustment", _
                                   mcdecT4PensionAdjustmentMinValue.ToString, mcdecT4PensionAdjustmentMaxValue.ToString)
            Return False
        End If

        If mdecUnusedRRSPContributions < mcdecUnusedRRSPContributionsMinValue Or _
               mdecUnusedRRSPContributions > mcdecUnusedRRSPContributionsMaxValue Then
            Call glbError.SetError(4752, menmFields.UnusedRRSPContributions, "UnusedRRSPContributions", _
                                   mcdecUnusedRRSPContributionsMinValue.ToString, mcdecUnusedRRSPContributionsMaxValue.ToString)
            Return False
        End If

        If mdecRRSPContributionsUnclaimed < mcdecRRSPContributionsUnclaimedMinValue Or _
               mdecRRSPContributionsUnclaimed > mcdecRRSPContributionsUnclaimedMaxValue Then
            Call glbError.SetError(4752, menmFields.RRSPContributionsUnclaimed, "RRSPContributionsUnclaimed", _
                                   mcdecRRSPContributionsUnclaimedMinValue.ToString, mcdecRRSPContributionsUnclaimedMaxValue.ToString)
            Return False
        End If

        If mdecRRSPContributionsClaimed < mcdecRRSPContributionsClaimedMinValue Or _
               mdecRRSPContributionsClaimed > mcdecRRSPContributionsClaimedMaxValue Then
            ' RRSPContributionsClaimed and RRSPContributionsUnclaimed are not required to add up
            ' to RRSPContributions. Each passes on its own range.
            Call glbError.SetError(4752, menmFields.RRSPContributionsClaimed, "RRSPContributionsClaimed", _
                                   mcdecRRSPContributionsClaimedMinValue.ToString, mcdecRRSPContributionsClaimedMaxValue.ToString)
            Return False
        End If

        If mdecUnionDues < mcdecUnionDuesMinValue Or _
               mdecUnionDues > mcdecUnionDuesMaxValue Then
            Call glbError.SetError(4752, menmFields.UnionDues, "UnionDues", _
                                   mcdecUnionDuesMinValue.ToString, mcdecUnionDuesMaxValue.ToString)
            Return False
        End If

        If mdecChildCareExp < mcdecChildCareExpMinValue Or _
               mdecChildCareExp > mcdecChildCareExpMaxValue Then
            ' A ChildCareExp of 0 passes, because zero lies inside the shared money range.
            Call glbError.SetError(4752, menmFields.ChildCareExp, "ChildCareExp", _
                                   mcdecChildCareExpMinValue.ToString, mcdecChildCareExpMaxValue.ToString)
            Return False
        End If

        If mdecCarryingCharges < mcdecCarryingChargesMinValue Or _
               mdecCarryingCharges > mcdecCarryingChargesMaxValue Then
            Call glbError.SetError(4752, menmFields.CarryingCharges, "CarryingCharges", _
                                   mcdecCarryingChargesMinValue.ToString, mcdecCarryingChargesMaxValue.ToString)
            Return False
        End If

        If mdecSocialBenefitsRepaidOAS < mcdecSocialBenefitsRepaidOASMinValue Or _
               mdecSocialBenefitsRepaidOAS > mcdecSocialBenefitsRepaidOASMaxValue Then
            Call glbError.SetError(4752, menmFields.SocialBenefitsRepaidOAS, "SocialBenefitsRepaidOAS", _
                                   mcdecSocialBenefitsRepaidOASMinValue.ToString, mcdecSocialBenefitsRepaidOASMaxValue.ToString)
            Return False
        End If

        If mdecTotalSocialBenefitsRepaid < mcdecTotalSocialBenefitsRepaidMinValue Or _
               mdecTotalSocialBenefitsRepaid > mcdecTotalSocialBenefitsRepaidMaxValue Then
            ' TotalSocialBenefitsRepaid is checked before SocialBenefitsRepaidEI, which comes much
            ' later. The order follows declaration, not any sum.
            Call glbError.SetError(4752, menmFields.TotalSocialBenefitsRepaid, "TotalSocialBenefitsRepaid", _
                                   mcdecTotalSocialBenefitsRepaidMinValue.ToString, mcdecTotalSocialBenefitsRepaidMaxValue.ToString)
            Return False
        End If

        If mdecOtherTaxDeductions < mcdecOtherTaxDeductionsMinValue Or _
               mdecOtherTaxDeductions > mcdecOtherTaxDeductionsMaxValue Then
            Call glbError.SetError(4752, menmFields.OtherTaxDeductions, "OtherTaxDeductions", _
                                   mcdecOtherTaxDeductionsMinValue.ToString, mcdecOtherTaxDeductionsMaxValue.ToString)
            Return False
        End If

        If mdecTotalOtherDeductions < mcdecTotalOtherDeductionsMinValue Or _
               mdecTotalOtherDeductions > mcdecTotalOtherDeductionsMaxValue Then
            Call glbError.SetError(4752, menmFields.TotalOtherDeductions, "TotalOtherDeductions", _
                                   mcdecTotalOtherDeductionsMinValue.ToString, mcdecTotalOtherDeductionsMaxValue.ToString)
            Return False
        End If

        If mdecNetIncome < mcdecNetIncomeMinValue Or _
               mdecNetIncome > mcdecNetIncomeMaxValue Then
            ' NetIncome comes before TaxableIncome in this sequence, so a record with both out of
            ' range reports NetIncome.
            Call glbError.SetError(4752, menmFields.NetIncome, "NetIncome", _
                                   mcdecNetIncomeMinValue.ToString, mcdecNetIncomeMaxValue.ToString)
            Return False
        End If

        If mdecAvailableCGDeduction < mcdecAvailableCGDeductionMinValue Or _
               mdecAvailableCGDeduction > mcdecAvailableCGDeductionMaxValue Then
            Call glbError.SetError(4752, menmFields.AvailableCGDeduction, "AvailableCGDeduction", _
                                   mcdecAvailableCGDeductionMinValue.ToString, mcdecAvailableCGDeductionMaxValue.ToString)
            Return False
        End If

        If mdecCGDeduction < mcdecCGDeductionMinValue Or _
               mdecCGDeduction > mcdecCGDeductionMaxValue Then
            ' CGDeduction may be larger than AvailableCGDeduction, because the two are not
            ' compared.
            Call glbError.SetError(4752, menmFields.CGDeduction, "CGDeduction", _
                                   mcdecCGDeductionMinValue.ToString, mcdecCGDeductionMaxValue.ToString)
            Return False
        End If

        If mdecOtherRefundableDeductions < mcdecOtherRefundableDeductionsMinValue Or _
               mdecOtherRefundableDeductions > mcdecOtherRefundableDeductionsMaxValue Then
            Call glbError.SetError(4752, menmFields.OtherRefundableDeductions, "OtherRefundableDeductions", _
                                   mcdecOtherRefundableDeductionsMinValue.ToString, mcdecOtherRefundableDeductionsMaxValue.ToString)
            Return False
        End If

        If mdecTaxableIncome < mcdecTaxableIncomeMinValue Or _
               mdecTaxableIncome > mcdecTaxableIncomeMaxValue Then
            Call glbError.SetError(4752, menmFields.TaxableIncome, "TaxableIncome", _
                                   mcdecTaxableIncomeMinValue.ToString, mcdecTaxableIncomeMaxValue.ToString)
            Return False
        End If

        If mdecSpouseNetIncome < mcdecSpouseNetIncomeMinValue Or _
               mdecSpouseNetIncome > mcdecSpouseNetIncomeMaxValue Then
            ' SpouseNetIncome is checked whatever MaritalStatus holds, and no rule links the two
            ' fields.
            Call glbError.SetError(4752, menmFields.SpouseNetIncome, "SpouseNetIncome", _
                                   mcdecSpouseNetIncomeMinValue.ToString, mcdecSpouseNetIncomeMaxValue.ToString)
            Return False
        End If

        If mdecTuitionFees < mcdecTuitionFeesMinValue Or _
               mdecTuitionFees > mcdecTuitionFeesMaxValue Then
            ' TuitionFees and ClaimableTuitionFees, which is checked later, are independent, so a
            ' claimable amount above the fees passes.
            Call glbError.SetError(4752, menmFields.TuitionFees, "TuitionFees", _
                                   mcdecTuitionFeesMinValue.ToString, mcdecTuitionFeesMaxValue.ToString)
            Return False
        End If

        ' Inclusive range of 0 to 99999999. A negative count such as -1 fails with 4752, and the
        ' bounds are passed as "0" and "99999999".
        If mintMonthsFullTimeAtSchool < mcintMonthsFullTimeAtSchoolMinValue Or _
               mintMonthsFullTimeAtSchool > mcintMonthsFullTimeAtSchoolMaxValue Then
            ' Thirteen passes here. No check ties the value to the months in a year, only to the
            ' range of 0 to 99999999.
            Call glbError.SetError(4752, menmFields.MonthsFullTimeAtSchool, "MonthsFullTimeAtSchool", _
                                   mcintMonthsFullTimeAtSchoolMinValue.ToString, mcintMonthsFullTimeAtSchoolMaxValue.ToString)
            Return False
        End If

        ' Same inclusive range of 0 to 99999999 as the full-time months. The two values are
        ' checked separately, never against each other.
        If mintMonthsPartTimeAtSchool < mcintMonthsPartTimeAtSchoolMinValue Or _
               mintMonthsPartTimeAtSchool > mcintMonthsPartTimeAtSchoolMaxValue Then
            ' If both counts are negative, MonthsFullTimeAtSchool is reported above and this check
            ' is not reached.
            Call glbError.SetError(4752, menmFields.MonthsPartTimeAtSchool, "MonthsPartTimeAtSchool", _
                                   mcintMonthsPartTimeAtSchoolMinValue.ToString, mcintMonthsPartTimeAtSchoolMaxValue.ToString)
            Return False
        End If

        If mdecOtherCharitableDonations < mcdecOtherCharitableDonationsMinValue Or _
               mdecOtherCharitableDonations > mcdecOtherCharitableDonationsMaxValue Then
            Call glbError.SetError(4752, menmFields.OtherCharitableDonations, "OtherCharitableDonations", _
                                   mcdecOtherCharitableDonationsMinValue.ToString, mcdecOtherCharitableDonationsMaxValue.ToString)
            Return False
        End If

        If mdecTotalMedicalExpenses < mcdecTotalMedicalExpensesMinValue Or _
               mdecTotalMedicalExpenses > mcdecTotalMedicalExpensesMaxValue Then
            ' TotalMedicalExpenses and AllowableMedicalExp are not compared, so an allowable
            ' amount above the total passes.
            Call glbError.SetError(4752, menmFields.TotalMedicalExpenses, "TotalMedicalExpenses", _
                                   mcdecTotalMedicalExpensesMinValue.ToString, mcdecTotalMedicalExpensesMaxValue.ToString)
            Return False
        End If

        If mdecDisabilityAmount < mcdecDisabilityAmountMinValue Or _
               mdecDisabilityAmount > mcdecDisabilityAmountMaxValue Then
            Call glbError.SetError(4752, menmFields.DisabilityAmount, "DisabilityAmount", _
                                   mcdecDisabilityAmountMinValue.ToString, mcdecDisabilityAmountMaxValue.ToString)
            Return False
        End If

        If mdecCPPOverpayment < mcdecCPPOverpaymentMinValue Or _
               mdecCPPOverpayment > mcdecCPPOverpaymentMaxValue Then
            Call glbError.SetError(4752, menmFields.CPPOverpayment, "CPPOverpayment", _
                                   mcdecCPPOverpaymentMinValue.ToString, mcdecCPPOverpaymentMaxValue.ToString)
            Return False
        End If

        If mdecCPPPayable < mcdecCPPPayableMinValue Or _
               mdecCPPPayable > mcdecCPPPayableMaxValue Then
            Call glbError.SetError(4752, menmFields.CPPPayable, "CPPPayable", _
                                   mcdecCPPPayableMinValue.ToString, mcdecCPPPayableMaxValue.ToString)
            Return False
        End If

        If mdecClaimableTuitionFees < mcdecClaimableTuitionFeesMinValue Or _
               mdecClaimableTuitionFees > mcdecClaimableTuitionFeesMaxValue Then
            Call glbError.SetError(4752, menmFields.ClaimableTuitionFees, "ClaimableTuitionFees", _
                                   mcdecClaimableTuitionFeesMinValue.ToString, mcdecClaimableTuitionFeesMaxValue.ToString)
            Return False
        End If

        If mdecAllowableMedicalExp < mcdecAllowableMedicalExpMinValue Or _
               mdecAllowableMedicalExp > mcdecAllowableMedicalExpMaxValue Then
            Call glbError.SetError(4752, menmFields.AllowableMedicalExp, "AllowableMedicalExp", _
                                   mcdecAllowableMedicalExpMinValue.ToString, mcdecAllowableMedicalExpMaxValue.ToString)
            Return False
        End If

        If mdecOtherNonRefundableCredits < mcdecOtherNonRefundableCreditsMinValue Or _
               mdecOtherNonRefundableCredits > mcdecOtherNonRefundableCreditsMaxValue Then
            Call glbError.SetError(4752, menmFields.OtherNonRefundableCredits, "OtherNonRefundableCredits", _
                                   mcdecOtherNonRefundableCreditsMinValue.ToString, mcdecOtherNonRefundableCreditsMaxValue.ToString)
            Return False
        End If

        If mdecAllowableCharitableDonations < mcdecAllowableCharitableDonationsMinValue Or _
               mdecAllowableCharitableDonations > mcdecAllowableCharitableDonationsMaxValue Then
            Call glbError.SetError(4752, menmFields.AllowableCharitableDonations, "AllowableCharitableDonations", _
                                   mcdecAllowableCharitableDonationsMinValue.ToString, mcdecAllowableCharitableDonationsMaxValue.ToString)
            Return False
        End If

        If mdecTotalNonRefundableCredits < mcdecTotalNonRefundableCreditsMinValue Or _
               mdecTotalNonRefundableCredits > mcdecTotalNonRefundableCreditsMaxValue Then
            ' TotalNonRefundableCredits is not required to match TotalFedNonRefundableCredits or
            ' TotalProvNonRefundableCredits, which are checked near the end.
            Call glbError.SetError(4752, menmFields.TotalNonRefundableCredits, "TotalNonRefundableCredits", _
                                   mcdecTotalNonRefundableCreditsMinValue.ToString, mcdecTotalNonRefundableCreditsMaxValue.ToString)
            Return False
        End If

        If mdecFederalDividendTaxCredit < mcdecFederalDividendTaxCreditMinValue Or _
               mdecFederalDividendTaxCredit > mcdecFederalDividendTaxCreditMaxValue Then
            Call glbError.SetError(4752, menmFields.FederalDividendTaxCredit, "FederalDividendTaxCredit", _
                                   mcdecFederalDividendTaxCreditMinValue.ToString, mcdecFederalDividendTaxCreditMaxValue.ToString)
            Return False
        End If

        If mdecBasicFederalTax < mcdecBasicFederalTaxMinValue Or _
               mdecBasicFederalTax > mcdecBasicFederalTaxMaxValue Then
            ' A BasicFederalTax of -1 passes, since nothing here requires a tax amount to be zero
            ' or more.
            Call glbError.SetError(4752, menmFields.BasicFederalTax, "BasicFederalTax", _
                                   mcdecBasicFederalTaxMinValue.ToString, mcdecBasicFederalTaxMaxValue.ToString)
            Return False
        End If

        If mdecFederalPoliticalContribution < mcdecFederalPoliticalContributionMinValue Or _
               mdecFederalPoliticalContribution > mcdecFederalPoliticalContributionMaxValue Then
            Call glbError.SetError(4752, menmFields.FederalPoliticalContribution, "FederalPoliticalContribution", _
                                   mcdecFederalPoliticalContributionMinValue.ToString, mcdecFederalPoliticalContributionMaxValue.ToString)
            Return False
        End If

        If mdecInvestmentTaxCredit < mcdecInvestmentTaxCreditMinValue Or _
               mdecInvestmentTaxCredit > mcdecInvestmentTaxCreditMaxValue Then
            Call glbError.SetError(4752, menmFields.InvestmentTaxCredit, "InvestmentTaxCredit", _
                                   mcdecInvestmentTaxCreditMinValue.ToString, mcdecInvestmentTaxCreditMaxValue.ToString)
            Return False
        End If

        If mdecOtherFederalCredits < mcdecOtherFederalCreditsMinValue Or _
               mdecOtherFederalCredits > mcdecOtherFederalCreditsMaxValue Then
            Call glbError.SetError(4752, menmFields.OtherFederalCredits, "OtherFederalCredits", _
                                   mcdecOtherFederalCreditsMinValue.ToString, mcdecOtherFederalCreditsMaxValue.ToString)
            Return False
        End If

        If mdecTotalLessOtherFederalCredits < mcdecTotalLessOtherFederalCreditsMinValue Or _
               mdecTotalLessOtherFederalCredits > mcdecTotalLessOtherFederalCreditsMaxValue Then
            Call glbError.SetError(4752, menmFields.TotalLessOtherFederalCredits, "TotalLessOtherFederalCredits", _
                                   mcdecTotalLessOtherFederalCreditsMinValue.ToString, mcdecTotalLessOtherFederalCreditsMaxValue.ToString)
            Return False
        End If

        If mdecFederalIndividualSurtax < mcdecFederalIndividualSurtaxMinValue Or _
               mdecFederalIndividualSurtax > mcdecFederalIndividualSurtaxMaxValue Then
            Call glbError.SetError(4752, menmFields.FederalIndividualSurtax, "FederalIndividualSurtax", _
                                   mcdecFederalIndividualSurtaxMinValue.ToString, mcdecFederalIndividualSurtaxMaxValue.ToString)
            Return False
        End If

        If mdecProvincialTaxCreditsRebates < mcdecProvincialTaxCreditsRebatesMinValue Or _
               mdecProvincialTaxCreditsRebates > mcdecProvincialTaxCreditsRebatesMaxValue Then
            Call glbError.SetError(4752, menmFields.ProvincialTaxCreditsRebates, "ProvincialTaxCreditsRebates", _
                                   mcdecProvincialTaxCreditsRebatesMinValue.ToString, mcdecProvincialTaxCreditsRebatesMaxValue.ToString)
            Return False
        End If

        If mdecNetProvincialTaxPayable < mcdecNetProvincialTaxPayableMinValue Or _
               mdecNetProvincialTaxPayable > mcdecNetProvincialTaxPayableMaxValue Then
            Call glbError.SetError(4752, menmFields.NetProvincialTaxPayable, "NetProvincialTaxPayable", _
                                   mcdecNetProvincialTaxPayableMinValue.ToString, mcdecNetProvincialTaxPayableMaxValue.ToString)
            Return False
        End If

        If mdecCPPPayableSocialBenefitsRepayment < mcdecCPPPayableSocialBenefitsRepaymentMinValue Or _
               mdecCPPPayableSocialBenefitsRepayment > mcdecCPPPayableSocialBenefitsRepaymentMaxValue Then
            Call glbError.SetError(4752, menmFields.CPPPayableSocialBenefitsRepayment, "CPPPayableSocialBenefitsRepayment", _
                                   mcdecCPPPayableSocialBenefitsRepaymentMinValue.ToString, mcdecCPPPayableSocialBenefitsRepaymentMaxValue.ToString)
            Return False
        End If

        If mdecTotalTaxesPayable < mcdecTotalTaxesPayableMinValue Or _
               mdecTotalTaxesPayable > mcdecTotalTaxesPayableMaxValue Then
            ' TotalTaxesPayable is checked before TotalPrepaidTaxes and BalanceDue, so a failure
            ' here leaves both of those unchecked in this call.
            Call glbError.SetError(4752, menmFields.TotalTaxesPayable, "TotalTaxesPayable", _
                                   mcdecTotalTaxesPayableMinValue.ToString, mcdecTotalTaxesPayableMaxValue.ToString)
            Return False
        End If

        If mdecTotalPrepaidTaxes < mcdecTotalPrepaidTaxesMinValue Or _
               mdecTotalPrepaidTaxes > mcdecTotalPrepaidTaxesMaxValue Then
            Call glbError.SetError(4752, menmFields.TotalPrepaidTaxes, "TotalPrepaidTaxes", _
                                   mcdecTotalPrepaidTaxesMinValue.ToString, mcdecTotalPrepaidTaxesMaxValue.ToString)
            Return False
        End If

        If mdecTotalOverpayments < mcdecTotalOverpaymentsMinValue Or _
               mdecTotalOverpayments > mcdecTotalOverpaymentsMaxValue Then
            Call glbError.SetError(4752, menmFields.TotalOverpayments, "TotalOverpayments", _
                                   mcdecTotalOverpaymentsMinValue.ToString, mcdecTotalOverpaymentsMaxValue.ToString)
            Return False
        End If

        If mdecTotalOtherCredits < mcdecTotalOtherCreditsMinValue Or _
               mdecTotalOtherCredits > mcdecTotalOtherCreditsMaxValue Then
            Call glbError.SetError(4752, menmFields.TotalOtherCredits, "TotalOtherCredits", _
                                   mcdecTotalOtherCreditsMinValue.ToString, mcdecTotalOtherCreditsMaxValue.ToString)
            Return False
        End If

        If mdecBalanceDue < mcdecBalanceDueMinValue Or _
               mdecBalanceDue > mcdecBalanceDueMaxValue Then
            ' BalanceDue is not recomputed from TotalTaxesPayable and TotalPrepaidTaxes before
            ' this range check. The stored value is what is tested.
            Call glbError.SetError(4752, menmFields.BalanceDue, "BalanceDue", _
                                   mcdecBalanceDueMinValue.ToString, mcdecBalanceDueMaxValue.ToString)
            Return False
        End If

        If mdecEIBenefits < mcdecEIBenefitsMinValue Or _
               mdecEIBenefits > mcdecEIBenefitsMaxValue Then
            Call glbError.SetError(4752, menmFields.EIBenefits, "EIBenefits", _
                                   mcdecEIBenefitsMinValue.ToString, mcdecEIBenefitsMaxValue.ToString)
            Return False
        End If

        If mdecT4EIContributions < mcdecT4EIContributionsMinValue Or _
               mdecT4EIContributions > mcdecT4EIContributionsMaxValue Then
            Call glbError.SetError(4752, menmFields.T4EIContributions, "T4EIContributions", _
                                   mcdecT4EIContributionsMinValue.ToString, mcdecT4EIContributionsMaxValue.ToString)
            Return False
        End If

        If mdecSocialBenefitsRepaidEI < mcdecSocialBenefitsRepaidEIMinValue Or _
               mdecSocialBenefitsRepaidEI > mcdecSocialBenefitsRepaidEIMaxValue Then
            Call glbError.SetError(4752, menmFields.SocialBenefitsRepaidEI, "SocialBenefitsRepaidEI", _
                                   mcdecSocialBenefitsRepaidEIMinValue.ToString, mcdecSocialBenefitsRepaidEIMaxValue.ToString)
            Return False
        End If

        If mdecEICalculatedOverpayment < mcdecEICalculatedOverpaymentMinValue Or _
               mdecEICalculatedOverpayment > mcdecEICalculatedOverpaymentMaxValue Then
            ' EICalculatedOverpayment and CPPOverpayment are separate fields with no rule between
            ' them.
            Call glbError.SetError(4752, menmFields.EICalculatedOverpayment, "EICalculatedOverpayment", _
                                   mcdecEICalculatedOverpaymentMinValue.ToString, mcdecEICalculatedOverpaymentMaxValue.ToString)
            Return False
        End If

        If mdecTotalFedNonRefundableCredits < mcdecTotalFedNonRefundableCreditsMinValue Or _
               mdecTotalFedNonRefundableCredits > mcdecTotalFedNonRefundableCreditsMaxValue Then
            Call glbError.SetError(4752, menmFields.TotalFedNonRefundableCredits, "TotalFedNonRefundableCredits", _
                                   mcdecTotalFedNonRefundableCreditsMinValue.ToString, mcdecTotalFedNonRefundableCreditsMaxValue.ToString)
            Return False
        End If

        If mdecTotalProvNonRefundableCredits < mcdecTotalProvNonRefundableCreditsMinValue Or _
               mdecTotalProvNonRefundableCredits > mcdecTotalProvNonRefundableCreditsMaxValue Then
            Call glbError.SetError(4752, menmFields.TotalProvNonRefundableCredits, "TotalProvNonRefundableCredits", _
                                   mcdecTotalProvNonRefundableCreditsMinValue.ToString, mcdecTotalProvNonRefundableCreditsMaxValue.ToString)
            Return False
        End If

        If mdecQuebecAbatement < mcdecQuebecAbatementMinValue Or _
               mdecQuebecAbatement > mcdecQuebecAbatementMaxValue Then
            ' QuebecAbatement is checked whatever ProvinceOfResidence holds, so a non-zero
            ' abatement passes with any province the static table accepts.
            Call glbError.SetError(4752, menmFields.QuebecAbatement, "QuebecAbatement", _
                                   mcdecQuebecAbatementMinValue.ToString, mcdecQuebecAbatementMaxValue.ToString)
            Return False
        End If

        ' Inclusive range of 0 to 99999999. A negative value assigned through the property is
        ' stored as given and is only rejected here.
        If mintNumberOfDependants < mcintNumberOfDependantsMinValue Or _
               mintNumberOfDependants > mcintNumberOfDependantsMaxValue Then
            ' Zero dependants passes, because the minimum of 0 is inclusive, while 100000000
            ' fails.
            Call glbError.SetError(4752, menmFields.NumberOfDependants, "NumberOfDependants", _
                                   mcintNumberOfDependantsMinValue.ToString, mcintNumberOfDependantsMaxValue.ToString)
            Return False
        End If

        If mdecHealthServicesFundDue < mcdecHealthServicesFundDueMinValue Or _
               mdecHealthServicesFundDue > mcdecHealthServicesFundDueMaxValue Then
            Call glbError.SetError(4752, menmFields.HealthServicesFundDue, "HealthServicesFundDue", _
                                   mcdecHealthServicesFundDueMinValue.ToString, mcdecHealthServicesFundDueMaxValue.ToString)
            Return False
        End If

        If mdecPrescriptionDrugPlanPremium < mcdecPrescriptionDrugPlanPremiumMinValue Or _
               mdecPrescriptionDrugPlanPremium > mcdecPrescriptionDrugPlanPremiumMaxValue Then
            ' The last range check. If it passes, the function returns True with no further work.
            Call glbError.SetError(4752, menmFields.PrescriptionDrugPlanPremium, "PrescriptionDrugPlanPremium", _
                                   mcdecPrescriptionDrugPlanPremiumMinValue.ToString, mcdecPrescriptionDrugPlanPremiumMaxValue.ToString)
            Return False
        End If

        ' if it gets to here then field values are all valid
        Return True

    End Function

    ''' <summary>
    ''' Only existence is required for delete. A record whose fields would fail the insert or update
    ''' rules can still pass here.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence for delete is checked by TaxForecasterID, the same value GetListKey returns.
        ' RowID plays no part here. The error passes empty strings where the other calls pass a
        ' field and name, so the failure is not tied to any single field.
        If Not prvGXTaxForecasterSettings.Exists(mstrTaxForecasterID) Then
            Call glbError.SetError(3017, "", "", "")
            ' Callers see only the Boolean, and the reason is left in glbError for them to read.
            Return False
        End If

        ' Reached when Exists reports the current TaxForecasterID as present. Nothing else about
        ' the record is checked on this path.
        Return True  ' all validation passed

    End Function

    ''' <summary>
    ''' Returns the fiscal-year record this forecast points at, or Nothing. An empty ID returns
    ''' Nothing without a lookup. A non-empty ID returns whatever prvGXFiscalYears.GetByKey gives
    ''' for it. Validation treats a Nothing result as a missing foreign key.
    ''' </summary>
    Public Function GetFiscalYear() As AEDB.clsGXFiscalYears

        ' The short circuit keeps an empty key away from GetByKey. Validation has already reported
        ' an empty ID as 3033 before it calls here.
        If mstrFiscalYearID = String.Empty Then Return Nothing
        ' When called from validation, the ID here is non-empty and 36 characters long. Each call
        ' performs a new GetByKey, so if a record is validated twice and the fiscal year is
        ' removed in between, the second validation fails with 3018.
        Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)

    End Function

    ''' <summary>
    ''' Returns TaxForecasterID. Instances that never had it set all return an empty string, so they
    ''' share the same key.
    ''' </summary>
    Public Function GetListKey() As String

        ' No length check is made here, so a key that would fail the 36-character rule is still
        ' returned as it stands.
        Return mstrTaxForecasterID

    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Every field is a String, Decimal or Integer, and
    ''' strings are immutable, so changing a property on the copy never shows on the original. A
    ''' reference-type field added later would be shared by both copies instead of duplicated.
    ''' </summary>
    Public Function Clone() As AEDB.clsGXTaxForecasterSettings

        ' DirectCast works because MemberwiseClone returns an object of the same runtime type as
        ' Me. No constructor runs for the copy, so its fields match the original's at the time of
        ' the call.
        Return DirectCast(MemberwiseClone(), AEDB.clsGXTaxForecasterSettings)

    End Function

    ''' <summary>
    ''' Takes every field except RowID and TaxForecasterID. The arguments are not checked here, so
    ''' an out-of-range value is only reported when validation runs.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, _
                   ByVal strName As String, _
                   ByVal strProvinceOfResidence As String, _
                   ByVal intYearOfBirth As Integer, _
                   ByVal strMaritalStatus As String, _
                   ByVal decForecastIncome As Decimal, _
                   ByVal decForecastExpense As Decimal, _
                   ByVal strForecastCAClass As String, _
                   ByVal decForecastCAPurchaseCost As Decimal, _
                   ByVal decForecastCASaleProceeds As Decimal, _
                   ByVal decForecastCAPurchaseDepExp As Decimal, _
                   ByVal decForecastCASaleDepExp As Decimal, _
                   ByVal strDepreciationRate As String, _
                   ByVal strForecastDepreciationRate As String, _
                   ByVal strAccountingMethod As String, _
                   ByVal decNetSelfEmpIncome As Decimal, _
                   ByVal decT4GrossIncome As Decimal, _
                   ByVal decCPPIncome As Decimal, _
                   ByVal decOASIncome As Decimal, _
                   ByVal decOASIncomeTaxDeducted As Decimal, _
                   ByVal decDividends As Decimal, _
                   ByVal decInterest As Decimal, _
                   ByVal decTaxableEligibleCapitalGains As Decimal, _
                   ByVal decNetRentalIncome As Decimal, _
                   ByVal decNetMiscTaxableIncome As Decimal, _
                   ByVal decT4CPPContributions As Decimal, _
                   ByVal decT4UnionDues As Decimal, _
                   ByVal decT4CharitableDonations As Decimal, _
                   ByVal decT4IncomeTaxDeductions As Decimal, _
                   ByVal decCapitalGainExemptionUsed As Decimal, _
                   ByVal decRRSPIncome As Decimal, _
                   ByVal decForecastRRSPIncome As Decimal, _
                   ByVal decPrepaidTaxes As Decimal, _
                   ByVal decTotalCapitalGainLoss As Decimal, _
                   ByVal decCapitalLossThisYear As Decimal, _
                   ByVal decCapitalLossNextYear As Decimal, _
                   ByVal decPensionIncomeQual As Decimal, _
                   ByVal decPensionIncomeNonQual As Decimal, _
                   ByVal decOtherIncome As Decimal, _
                   ByVal decTotalIncome As Decimal, _
                   ByVal decRRSPContributions As Decimal, _
                   ByVal decForecastRRSPContributions As Decimal, _
                   ByVal decEarnedIncomeLastYear As Decimal, _
                   ByVal decT4PensionAdjustment As Decimal, _
                   ByVal decUnusedRRSPContributions As Decimal, _
                   ByVal decRRSPContributionsUnclaimed As Decimal, _
                   ByVal decRRSPContributionsClaimed As Decimal, _
                   ByVal decUnionDues As Decimal, _
                   ByVal decChildCareExp As Decimal, _
                   ByVal decCarryingCharges As Decimal, _
                   ByVal decSocialBenefitsRepaidOAS As Decimal, _
                   ByVal decTotalSocialBenefitsRepaid As Decimal, _
                   ByVal decOtherTaxDeductions As Decimal, _
                   ByVal decTotalOtherDeductions As Decimal, _
                   ByVal decNetIncome As Decimal, _
                   ByVal decAvailableCGDeduction As Decimal, _
                   ByVal decCGDeduction As Decimal, _
                   ByVal decOtherRefundableDeductions As Decimal, _
                   ByVal decTaxableIncome As Decimal, _
                   ByVal decSpouseNetIncome As Decimal, _
                   ByVal decTuitionFees As Decimal, _
                   ByVal intMonthsFullTimeAtSchool As Integer, _
                   ByVal intMonthsPartTimeAtSchool As Integer, _
                   ByVal decOtherCharitableDonations As Decimal, _
                   ByVal decTotalMedicalExpenses As Decimal, _
                   ByVal decDisabilityAmount As Decimal, _
                   ByVal decCPPOverpayment As Decimal, _
                   ByVal decCPPPayable As Decimal, _
                   ByVal decClaimableTuitionFees As Decimal, _
                   ByVal decAllowableMedicalExp As Decimal, _
                   ByVal decOtherNonRefundableCredits As Decimal, _
                   ByVal decAllowableCharitableDonations As Decimal, _
                   ByVal decTotalNonRefundableCredits As Decimal, _
                   ByVal decFederalDividendTaxCredit As Decimal, _
                   ByVal decBasicFederalTax As Decimal, _
                   ByVal decFederalPoliticalContribution As Decimal, _
                   ByVal decInvestmentTaxCredit As Decimal, _
                   ByVal decOtherFederalCredits As Decimal, _
                   ByVal decTotalLessOtherFederalCredits As Decimal, _
                   ByVal decFederalIndividualSurtax As Decimal, _
                   ByVal decProvincialTaxCreditsRebates As Decimal, _
                   ByVal decNetProvincialTaxPayable As Decimal, _
                   ByVal decCPPPayableSocialBenefitsRepayment As Decimal, _
                   ByVal decTotalTaxesPayable As Decimal, _
                   ByVal decTotalPrepaidTaxes As Decimal, _
                   ByVal decTotalOverpayments As Decimal, _
                   ByVal decTotalOtherCredits As Decimal, _
                   ByVal decBalanceDue As Decimal, _
                   ByVal decEIBenefits As Decimal, _
                   ByVal decT4EIContributions As Decimal, _
                   ByVal decSocialBenefitsRepaidEI As Decimal, _
                   ByVal decEICalculatedOverpayment As Decimal, _
                   ByVal decTotalFedNonRefundableCredits As Decimal, _
                   ByVal decTotalProvNonRefundableCredits As Decimal, _
                   ByVal decQuebecAbatement As Decimal, _
                   ByVal intNumberOfDependants As Integer, _
                   ByVal decHealthServicesFundDue As Decimal, _
                   ByVal decPrescriptionDrugPlanPremium As Decimal)

        ' RowID and TaxForecasterID are not constructor parameters, so after this constructor they
        ' hold only the empty string set here. Empty passes their 36-character checks. Delete
        ' validation and GetListKey use TaxForecasterID as given, so it needs a value through its
        ' property before those give a per-record key.
        mstrRowID = String.Empty
        mstrTaxForecasterID = String.Empty
        ' The empty start values for FiscalYearID, Name, MaritalStatus, ForecastCAClass,
        ' DepreciationRate, ForecastDepreciationRate and AccountingMethod are each overwritten
        ' below by the matching argument.
        mstrFiscalYearID = String.Empty
        mstrName = String.Empty
        mstrMaritalStatus = String.Empty
        mstrForecastCAClass = String.Empty
        mstrDepreciationRate = String.Empty
        mstrForecastDepreciationRate = String.Empty
        mstrAccountingMethod = String.Empty
        ' Constructor arguments go straight into the fields, not through the property setters.
        ' They are therefore neither trimmed nor rounded, and a Nothing string stays Nothing. For
        ' example, passing 1.23456 for decForecastIncome stores 1.23456, while assigning 1.23456
        ' to ForecastIncome stores 1.2346. A name passed with surrounding spaces also keeps them,
        ' and they count toward the 60-character limit at validation.
        mstrFiscalYearID = strFiscalYearID
        ' A strName of Nothing is stored as Nothing. Len returns 0 for it, so the 60-character
        ' check passes, and the Name getter then returns Nothing.
        mstrName = strName
        ' Stored without trimming, so the exact argument, spaces included, is what validation
        ' passes to StExists.
        mstrProvinceOfResidence = strProvinceOfResidence
        ' Stored as given. A year such as 1899 is accepted here and rejected at validation with
        ' 4752.
        mintYearOfBirth = intYearOfBirth
        ' " M " keeps its spaces, so its length is 3 and validation fails with 3014. Assigned
        ' through the property, it would be stored as "M" and pass.
        mstrMaritalStatus = strMaritalStatus
        mdecForecastIncome = decForecastIncome
        mdecForecastExpense = decForecastExpense
        ' "ABCD " with a trailing space has length 5 here and fails the four-character check. The
        ' property would store "ABCD", which passes.
        mstrForecastCAClass = strForecastCAClass
        mdecForecastCAPurchaseCost = decForecastCAPurchaseCost
        mdecForecastCASaleProceeds = decForecastCASaleProceeds
        mdecForecastCAPurchaseDepExp = decForecastCAPurchaseDepExp
        mdecForecastCASaleDepExp = decForecastCASaleDepExp
        ' An empty string or Nothing passes the one-character check, because Len returns 0 for
        ' both.
        mstrDepreciationRate = strDepreciationRate
        mstrForecastDepreciationRate = strForecastDepreciationRate
        mstrAccountingMethod = strAccountingMethod
        mdecNetSelfEmpIncome = decNetSelfEmpIncome
        mdecT4GrossIncome = decT4GrossIncome
        mdecCPPIncome = decCPPIncome
        mdecOASIncome = decOASIncome
        mdecOASIncomeTaxDeducted = decOASIncomeTaxDeducted
        mdecDividends = decDividends
        mdecInterest = decInterest
        mdecTaxableEligibleCapitalGains = decTaxableEligibleCapitalGains
        mdecNetRentalIncome = decNetRentalIncome
        mdecNetMiscTaxableIncome = decNetMiscTaxableIncome
        mdecT4CPPContributions = decT4CPPContributions
        mdecT4UnionDues = decT4UnionDues
        mdecT4CharitableDonations = decT4CharitableDonations
        mdecT4IncomeTaxDeductions = decT4IncomeTaxDeductions
        mdecCapitalGainExemptionUsed = decCapitalGainExemptionUsed
        mdecRRSPIncome = decRRSPIncome
        mdecForecastRRSPIncome = decForecastRRSPIncome
        mdecPrepaidTaxes = decPrepaidTaxes
        mdecTotalCapitalGainLoss = decTotalCapitalGainLoss
        mdecCapitalLossThisYear = decCapitalLossThisYear
        mdecCapitalLossNextYear = decCapitalLossNextYear
        mdecPensionIncomeQual = decPensionIncomeQual
        mdecPensionIncomeNonQual = decPensionIncomeNonQual
        mdecOtherIncome = decOtherIncome
        ' decTotalIncome is taken as passed. Passing 0 with non-zero income arguments is stored
        ' and passes validation, since no check compares them.
        mdecTotalIncome = decTotalIncome
        mdecRRSPContributions = decRRSPContributions
        mdecForecastRRSPContributions = decForecastRRSPContributions
        mdecEarnedIncomeLastYear = decEarnedIncomeLastYear
        mdecT4PensionAdjustment = decT4PensionAdjustment
        mdecUnusedRRSPContributions = decUnusedRRSPContributions
        mdecRRSPContributionsUnclaimed = decRRSPContributionsUnclaimed
        mdecRRSPContributionsClaimed = decRRSPContributionsClaimed
        mdecUnionDues = decUnionDues
        mdecChildCareExp = decChildCareExp
        mdecCarryingCharges = decCarryingCharges
        mdecSocialBenefitsRepaidOAS = decSocialBenefitsRepaidOAS
        mdecTotalSocialBenefitsRepaid = decTotalSocialBenefitsRepaid
        mdecOtherTaxDeductions = decOtherTaxDeductions
        mdecTotalOtherDeductions = decTotalOtherDeductions
        mdecNetIncome = decNetIncome
        mdecAvailableCGDeduction = decAvailableCGDeduction
        mdecCGDeduction = decCGDeduction
        mdecOtherRefundableDeductions = decOtherRefundableDeductions
        mdecTaxableIncome = decTaxableIncome
        mdecSpouseNetIncome = decSpouseNetIncome
        mdecTuitionFees = decTuitionFees
        ' Stored unchanged, so -1 passed here fails later with 4752 on the MonthsFullTimeAtSchool
        ' check.
        mintMonthsFullTimeAtSchool = intMonthsFullTimeAtSchool
        mintMonthsPartTimeAtSchool = intMonthsPartTimeAtSchool
        mdecOtherCharitableDonations = decOtherCharitableDonations
        mdecTotalMedicalExpenses = decTotalMedicalExpenses
        mdecDisabilityAmount = decDisabilityAmount
        mdecCPPOverpayment = decCPPOverpayment
        mdecCPPPayable = decCPPPayable
        mdecClaimableTuitionFees = decClaimableTuitionFees
        mdecAllowableMedicalExp = decAllowableMedicalExp
        mdecOtherNonRefundableCredits = decOtherNonRefundableCredits
        mdecAllowableCharitableDonations = decAllowableCharitableDonations
        mdecTotalNonRefundableCredits = decTotalNonRefundableCredits
        mdecFederalDividendTaxCredit = decFederalDividendTaxCredit
        mdecBasicFederalTax = decBasicFederalTax
        mdecFederalPoliticalContribution = decFederalPoliticalContribution
        mdecInvestmentTaxCredit = decInvestmentTaxCredit
        mdecOtherFederalCredits = decOtherFederalCredits
        mdecTotalLessOtherFederalCredits = decTotalLessOtherFederalCredits
        mdecFederalIndividualSurtax = decFederalIndividualSurtax
        mdecProvincialTaxCreditsRebates = decProvincialTaxCreditsRebates
        mdecNetProvincialTaxPayable = decNetProvincialTaxPayable
        mdecCPPPayableSocialBenefitsRepayment = decCPPPayableSocialBenefitsRepayment
        mdecTotalTaxesPayable = decTotalTaxesPayable
        mdecTotalPrepaidTaxes = decTotalPrepaidTaxes
        mdecTotalOverpayments = decTotalOverpayments
        mdecTotalOtherCredits = decTotalOtherCredits
        ' decBalanceDue with six decimal places, such as 10.123456, keeps all six here, whereas
        ' the property would store 10.1235.
        mdecBalanceDue = decBalanceDue
        mdecEIBenefits = decEIBenefits
        mdecT4EIContributions = decT4EIContributions
        mdecSocialBenefitsRepaidEI = decSocialBenefitsRepaidEI
        mdecEICalculatedOverpayment = decEICalculatedOverpayment
        mdecTotalFedNonRefundableCredits = decTotalFedNonRefundableCredits
        mdecTotalProvNonRefundableCredits = decTotalProvNonRefundableCredits
        mdecQuebecAbatement = decQuebecAbatement
        ' Stored unchanged, with the same effect as assigning through NumberOfDependants, since
        ' that setter does not alter the value either.
        mintNumberOfDependants = intNumberOfDependants
        mdecHealthServicesFundDue = decHealthServicesFundDue
        ' Last assignment. After it the object holds each argument, and only RowID and
        ' TaxForecasterID keep their empty start values.
        mdecPrescriptionDrugPlanPremium = decPrescriptionDrugPlanPremium
    End Sub

    ''' <summary>
    ''' Strings start empty and every number starts at zero. With no other setup, validation fails
    ''' first at the FiscalYearID required check. With a fiscal year and province set, it next fails
    ''' at YearOfBirth, because 0 is below 1900.
    ''' </summary>
    Public Sub New()

        ' Nine of the ten string fields are set here. ProvinceOfResidence is not among them, and
        ' every Integer and Decimal field keeps its default of 0.
        mstrRowID = String.Empty
        mstrTaxForecasterID = String.Empty
        mstrFiscalYearID = String.Empty
        mstrName = String.Empty
        mstrMaritalStatus = String.Empty
        mstrForecastCAClass = String.Empty
        mstrDepreciationRate = String.Empty
        mstrForecastDepreciationRate = String.Empty
        ' A default of 0 passes each money range and each count range, so YearOfBirth is the only
        ' numeric field that fails for a new record left unset.
        mstrAccountingMethod = String.Empty

    End Sub

    ''' <summary>
    ''' Insert and update apply exactly the same rules through IsValidForInsertUpdateGen. A rule
    ''' that should differ between them belongs here or in IsValidForUpdate, not in the shared
    ''' function.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        ' validate for Insert
        If Not (Me.IsValidForInsertUpdateGen) Then Return False

        ' Returns True only after the shared checks have all passed. No insert-only rule is added
        ' at this point.
        Return True  ' all validation passed

    End Function

    ''' <summary>
    ''' Same shared rules as insert. On False, the reason is already recorded through glbError by
    ''' the shared function.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        ' validate for Update
        If Not (Me.IsValidForInsertUpdateGen) Then Return False

        ' Identical in effect to IsValidForInsert. On False, the caller reads the reason from
        ' glbError, just as for an insert.
        Return True  ' all validation passed

    End Function

    ''' <summary>
    ''' Delete checks only that the record exists by TaxForecasterID. None of the field ranges or
    ''' lengths are checked on delete.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        ' On False, the 3017 error recorded by IsValidForDeleteGen is the one left in glbError.
        If Not (Me.IsValidForDeleteGen) Then Return False

        ' Reached only when the existence check passed for the current TaxForecasterID, regardless
        ' of whether the other field values would pass insert or update validation.
        Return True  ' all validation passed

    End Function


End Class
End Namespace
