' Gives fixed integer values to symbolic names, using nested enumerations that are grouped by
' message area, by form and by report. The file holds no methods, fields or shared state, so no
' call order applies: callers name a member such as utlMsgBase.Common.ButtonOK and convert it with
' CInt or DirectCast when they need the number. Every member has an explicit initializer, so the
' values do not depend on declaration order, and members are often listed out of numeric order.
' Nothing in the language stops two members from sharing a number. Several enumerations reuse a
' member name with a different value, so each member must be qualified by its enumeration.
Namespace AEDB
''' <summary>
''' The class has no members of its own, only nested enumerations, so it is never instantiated. Its
''' Friend access limits every nested Public enumeration to this assembly, even though each
''' enumeration is declared Public.
''' </summary>
Friend Class utlMsgBase
#Region "Exception Constants"
    ''' <summary>
    ''' This enumeration mixes error codes with column headers, captions and confirmations. Its
    ''' values run from 3 (AccountListColumnHeaderAcctNo) to 5435 (ConfirmAddAccountSub), and its
    ''' ConfirmDelete is 355, unlike Common.ConfirmDelete (347), Enterprise.ConfirmDelete (298) and
    ''' Contacts.ConfirmDelete (419).
    ''' </summary>
    Public Enum Accounts
        ''' <summary>
        ''' A VB enum member that has no initializer takes the previous member's value plus one. A
        ''' member inserted here without "= n" would become 7 and would collide with ErAcAcctnotfnd,
        ''' so each new member needs an explicit value.
        ''' </summary>
        ErAcAcctdup = 6
        ErAcAcctnotfnd = 7
        ErAcAcctrange = 8
        ErAcBasenotfnd = 10
        ErAcCcaclassbad = 11
        ErAcDelact = 12
        ErAcDelcaref = 13
        ErAcDelmand = 14
        ErAcDelpayr = 15
        ErAcDelpri = 16
        ErAcDelref = 17
        ErAcDescbad = 18
        ErAcInfomissing = 21
        ''' <summary>
        ''' The value 1366 sits among single- and double-digit neighbours. That causes no trouble,
        ''' because each member's value comes from its initializer and not from its position.
        ''' </summary>
        ErAcInvalid = 1366
        ErAcInvneg = 22
        ErAcInvNotpostable = 359
        ErAcInvAcNotExist = 356
        ErAcInvAdNotpostable = 361
        ErAcInvAdAcNotExist = 358
        ErAcInvAdAcRequired = 5377
        ErAcInvAdAcShouldNotBeSet = 5378
        ErAcInvAdjEdit = 471
        ErAcMandbad = 28
        ErAcNocacreated = 30
        ErAcNocasel = 31
        ErAcNoincexp = 32
        ErAcNotinv = 38
        ErAcNotloan = 39
        ErAcNotpostable = 40
        ErAcNotinvAdj = 363
        ErAcNotPPA = 362
        ErAcPercentbad = 44
        ErAcPPAAcNotExist = 357
        ErAcPPANotpostable = 360
        ErAcSubsillegal = 46
        ErAcSubtoactdtl = 47
        ErAcSubtocarefdtl = 48
        ErAcSubtomand = 49
        ErAcSubtoprrefdtl = 50
        ErAcSubtorefdtl = 51
        ErAcTypebad = 55
        ''' <summary>
        ''' These ErCd-prefixed members share this enumeration with the ErAc members. Callers still
        ''' reach them as Accounts.ErCdNamebad and so on.
        ''' </summary>
        ErCdNamebad = 129
        ErCdCustfull = 127
        ErCdSuppfull = 133
        ErCdPersfull = 131
        ErCdCustbad = 126
        ErCdSuppbad = 132
        ErCdAcctbad = 125
        ErCdDelact = 128
        ErCdDelMem = 1847
        ErCdDelPayroll = 1555
        ErCdFirstNameBad = 1997
        ErCdNegativeCreditLimit = 1980
        ErSelectPostable = 328
        ErCapAssetNo = 978

        ''' <summary>
        ''' The ErMAc members run from 854 to 863, plus ErMAcPSTPaid at 1665, which breaks that run.
        ''' </summary>
        ErMAcAccountsPayable = 861
        ErMAcAccountsReceivable = 860
        ErMAcCapitalGains = 856
        ErMAcCapitalLosses = 857
        ErMAcCurrentEarnings = 855
        ErMAcDepreciationExpense = 862
        ErMAcGSTPaid = 859
        ErMAcGSTReceived = 858
        ErMAcPSTCollected = 863
        ErMAcPSTPaid = 1665
        ErMAcRetainedEarnings = 854
        ErMandAlreadyMand = 975
        ErMandAlreadyPosted = 974
        ErCommodityMismatch = 1651
        ErInvalidT2042 = 1634
        ErInvalidT1163Fed = 1714
        ErInvalidT1163NonFed = 1633
        ''' <summary>
        ''' The select captions and messages take 291 through 295 in interleaved order: Caption1a is
        ''' 291, Message1 is 292, Caption2 is 293, Message2 is 294 and Caption1b is 295.
        ''' </summary>
        SelectCaption1a = 291
        SelectCaption1b = 295
        SelectCaption2 = 293
        SelectMessage1 = 292
        SelectMessage2 = 294
        WarnAutoInv = 348
        WarnUnitChange = 1650
        ''' <summary>
        ''' The opening-balance column headers use 431, 432, 434 and 435, while 433 is not used in
        ''' this enumeration. The balance-state members that follow use 436, 437 and 446.
        ''' </summary>
        OpeningBalancesColumnHeaderAcctNo = 431
        OpeningBalancesColumnHeaderBalance = 432
        OpeningBalancesColumnHeaderDescription = 434
        OpeningBalancesColumnHeaderQuantity = 435

        OpeningBalancesInBalance = 436
        OpeningBalancesNotInBalance = 437
        OpeningBalancesNotBalanced = 446
        CaisSelectColHeaderCode = 1564
        CaisSelectColHeaderDescription = 1565
        ''' <summary>
        ''' The past-years column members take 1354 through 1358, but the declaration order (AcctNo
        ''' 1357, Desc 1354, Cash 1355, Accrual 1356, Qty 1358) does not follow those values.
        ''' </summary>
        PastYearsColAcctNo = 1357
        PastYearsColDesc = 1354
        PastYearsColCash = 1355
        PastYearsColAccrual = 1356
        PastYearsColQty = 1358
        PastYearsBalanceSheetInBalance = 1662
        PastYearsBalanceSheetOutOfBalance = 1663
        EditCaptionPersonalAdvance = 367
        EditCaptionPersonalDraw = 366
        ''' <summary>
        ''' The account-list headers are numbered AcctNo 3, Description 4, Balance 5, so the
        ''' declaration order does not match the value order. The Category header further down is
        ''' 287.
        ''' </summary>
        AccountListColumnHeaderAcctNo = 3
        AccountListColumnHeaderBalance = 5
        AccountListColumnHeaderDescription = 4
        ''' <summary>
        ''' The five ConfirmAddAccount members form the contiguous run 5431 to 5435.
        ''' </summary>
        ConfirmAddAccountHeader = 5431
        ConfirmAddAccountTotal = 5432
        ConfirmAddAccountDetail = 5433
        ConfirmAddAccountPrimary = 5434
        ConfirmAddAccountSub = 5435
        ConfirmDelete = 355
        ConfirmDeleteDep = 3050
        EntSplitColHeader = 1349
        ''' <summary>
        ''' Here the Add caption (960) is one above the Edit caption (959). Other enumerations put
        ''' Add below Edit, so neither value can be derived from the other.
        ''' </summary>
        EditFormCaptionAdd = 960
        EditFormCaptionEdit = 959
        PrimaryForSubNotfound = 5068

        PrimaryForSubNotPrimary = 5067
        AccountListColumnHeaderCategory = 287

        HeaderOfTotalWithCashFlow = 4745
        PersonalAccountRequired = 4768
    End Enum

    ''' <summary>
    ''' This enumeration has three members, and the two ErUnits members are adjacent values, 1648
    ''' and 1649.
    ''' </summary>
    Public Enum CAIS
        Unsalvageable = 1640
        ErUnitsTop = 1648
        ErUnitsBottom = 1649
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 3209 and 3224.
    ''' </summary>
    Public Enum CRA
        ErCRAVersionNotFound = 3209
        ErCRAFileNotFound = 3224
    End Enum

    ''' <summary>
    ''' The nine members span 3067 to 3077, but this enumeration does not use 3071 or 3072. The
    ''' backup reminders (3073 and 3074) are declared after the year-end warnings (3075 to 3077).
    ''' </summary>
    Public Enum UserMessages
        More = 3067
        Warning = 3068
        Attention = 3069
        Critical = 3070
        YearEndWarning1 = 3075
        YearEndWarning2 = 3076
        YearEndWarning3 = 3077
        BackupReminderFirst = 3073
        BackupReminder = 3074
    End Enum

    ''' <summary>
    ''' This enumeration has seventeen members, ranging from 91 (ErBuConame) to 3908. Add/Edit pairs
    ''' are not consistent here: EnterpriseEditMessageAdd is 302 and Edit is 303, but
    ''' EntEditFormHeaderAdd is 973 and Edit is 972.
    ''' </summary>
    Public Enum Business
        EnterpriseColumnHeader = 500
        EnterpriseEditMessageAdd = 302
        EnterpriseEditMessageEdit = 303
        EntEditFormHeaderAdd = 973
        EntEditFormHeaderEdit = 972
        ''' <summary>
        ''' The three ErBuTransDatesNotInFiscalYear variants are unrelated numbers (425, 839 and
        ''' 2162), so a variant cannot be computed from the base code.
        ''' </summary>
        ErBuTransDatesNotInFiscalYear = 425
        ErBuTransDatesNotInFiscalYearLabel = 839
        ErBuTransDatesNotInFiscalYearLabelAlt = 2162
        ErBuPSTRateInvalid = 428
        ErBuGSTRateInvalid = 427
        ErBuInvalidNewFiscalEndDate = 1982
        ErBuYeEntered = 96
        ErBuConame = 91
        WrnBuAutoAdjustTransDates = 1981
        ErEnName = 196
        ErEnSplitBad = 199
        ErEnZeroPercentEnterpise = 3908
    End Enum

    ''' <summary>
    ''' Values in this enumeration range from 97 (ErCaContoself) to 5825 (ErCCAVerify), and members
    ''' are grouped by name rather than by number.
    ''' </summary>
    Public Enum CapitalAssets
        ErCaSpacefull = 106
        ErCaSubfull = 111
        ErCaContoself = 97
        ErCaNotfnd = 103
        ErCaDesc = 100
        ErCaNoassets = 102
        ErCaHassubs = 101
        ErCaPurchnotfiscal = 104
        ErCaDelact = 99
        ErCaSplit101 = 107
        ErCaSplitamt = 108
        ErCCANo101Class = 122
        ErCaSplitsold = 109
        ErCaBusPercent = 2993
        ErCaAlreadySold = 5257
        ErCaBusPercentPersDraw = 5426
        ErCCADelact = 118
        ErCCAClassno = 114
        ErCCAClassNoDoesNotExist = 5500
        ErCCAIntacct = 119
        ErCCAMaxucc = 121
        ErCaDate = 98
        ErCCAClassdup = 113
        ErCCAUserrate = 124
        ErCCABegbal = 112
        ErCCAVerify = 5825
        ErCCAConfirmSameAccounts = 2082
        ErCaSubMergeable = 3863
        ErCCABookValueAccountRequired = 5455
        ErCCAAccumulatedDepreciationAccountRequired = 5456
        CAParentAssetNone = 516
        CASetupColumnHeaderAssetName = 5391
        CASetupColumnHeaderClass = 5392
        CASetupColumnHeaderActiveStatus = 5393
        ''' <summary>
        ''' The transaction captions run 512, 513 and 514, but the PST caption is 1666, so the four
        ''' cannot be handled as one numeric range.
        ''' </summary>
        CAEditCaptionTransOrgCost = 512
        CAEditCaptionTransAdjCost = 513
        CAEditCaptionTransGSTPaid = 514
        CAEditCaptionTransPSTPaid = 1666

        ''' <summary>
        ''' The seven CAAddValidation members take the unbroken run 521 to 527 in declaration order.
        ''' </summary>
        CAAddValidation101 = 521
        CAAddValidation101GT50Bus = 522
        CAAddValidation101LTE50Bus = 523
        CAAddValidation101GTE90Bus = 524
        CAAddValidation101LT90Bus = 525
        CAAddValidationLTE50Bus = 526
        CAAddValidationLT90Bus = 527

        CADefaultDescription = 509
        DeleteConfirmSubs = 501
        DeleteConfirm = 502
        DepToolErNoAssets = 1682
        DepToolErNoAssetLife = 1683

        ''' <summary>
        ''' The Qc validation members form the contiguous run 1676 to 1680.
        ''' </summary>
        CAAddValidationQc10LT50Bus = 1676
        CAAddValidationQc68LT10Bus = 1677
        CAAddValidationQc68LT90Bus = 1678
        CAAddValidationQc101LT90Bus = 1679
        CAAddValidationQc101GTE90BusPST = 1680

    End Enum

    ''' <summary>
    ''' This enumeration has seven members within 3186 to 3288. Its ConfirmMerge (3207) and
    ''' DescriptionRequired (3187) differ from members of the same name in Enterprise, Contacts and
    ''' T1163T2042.
    ''' </summary>
    Public Enum Commodities
        InventoryNotExactlyAllocated = 3222
        OverAllocated = 3219
        DescriptionMustBeUnique = 3186
        DescriptionRequired = 3187
        ConfirmMerge = 3207
        CantDisableInUse = 3288
        SignsMustMatch = 3287
    End Enum

    ''' <summary>
    ''' This enumeration holds shared button texts, dates and generic errors. Several names exist in
    ''' other enumerations with other values, so Common must be named explicitly.
    ''' </summary>
    Public Enum Common
        ConfirmDelete = 347
        ControlDateInvalid = 1558
        ControlNumberInvalid = 1619
        ErInsertFailed = 370
        ErSelectBeforeDelete = 1988
        ErSelectBeforePreview = 1990
        ErSelectBeforePrint = 1989
        ErUpdateFailed = 371
        NotAvailable = 1770
        ErDeleteFailed = 337
        ErRequiredField = 1635
        ''' <summary>
        ''' The Button members from ButtonSave (3095) through ButtonHelp (3107) fill every value in
        ''' that range: Save, DontSave, Abort, Retry and Ignore take 3095 to 3099, and OK, Add,
        ''' Delete, Edit, Back, Finish, Next and Help take 3100 to 3107.
        ''' </summary>
        ButtonOK = 3100
        ButtonAll = 3133
        ''' <summary>
        ''' The Cancel, Yes and No members form a separate run: Yes is 2990, No is 2991 and Cancel
        ''' is 2992.
        ''' </summary>
        ButtonCancel = 2992
        ButtonYes = 2990
        ButtonNo = 2991
        ButtonClose = 3091
        ButtonBack = 3104
        ButtonNext = 3106
        ButtonFinish = 3105
        ButtonHelp = 3107
        CloseForm1 = 945
        CloseForm2 = 946
        ConfirmClose = 3109
        MessageQuit = 307
        About = 938
        Main = 939
        ConvertToWorkingFailed = 949
        ErGenDate = 201
        ErGenPassword = 207
        ErGenPercent = 208
        SaveChanges = 2103
        SaveChangesTitle = 2104
        DefaultGST = 3383
        DefaultPST = 3384
        DateFrom = 5810
        DateTo = 5811
        ErDateNotInFiscal = 156
        ErDateInvalidRange = 2165
        ErDateNotInAnyFiscal = 5052
        ErDateLastRemit = 3094
        ButtonView = 5639
        ButtonSave = 3095
        ButtonDontSave = 3096
        ButtonAbort = 3097
        ButtonIgnore = 3099
        ButtonRetry = 3098
        ButtonEdit = 3103
        ButtonAdd = 3101
        ButtonDelete = 3102
        ButtonMerge = 3203
        ButtonImport = 5532
        ButtonExport = 5688
        ButtonGenerate = 3134
        ButtonBrowse = 5531
        fiscalYearString = 5051
        ''' <summary>
        ''' DeleteButton (2106) and DeleteButtonNoElipse (2109) are separate from ButtonDelete
        ''' (3102), even though their names are similar.
        ''' </summary>
        DeleteButton = 2106
        DeleteButtonNoElipse = 2109
        C1CalendarToday = 2084
        C1CalendarClear = 2083
        CheckboxIsActive = 4777
        PasswordCaption = 864
        CustomerColon = 5056
        SupplierColon = 5057
        PrintQueueStatusString = 1987
        ErPrintSetupIncomplete = 1459
        ComingSoon = 4717
        Unallocated = 3304
    End Enum

    ''' <summary>
    ''' This enumeration has eighteen members, from 3014 to 4877. The Compound variants are not a
    ''' fixed offset from their base: UsedByAnotherTable is 3016 and its Compound is 3066 (+50),
    ''' while ForeignRecordMissing is 3018 and its Compound is 3065 (+47).
    ''' </summary>
    Public Enum DatagenNew
        ForeignKeyRequired = 3033
        NumericValueInvalid = 4752
        GuidValueInvalid = 4754
        DateTooLow = 3362
        NotWithinEnumLimits = 3029
        BusinessRuleValueInvalid = 4767
        StringTooLargeForField = 3014
        StringTooSmallForField = 4751
        RecordToDeleteDoesNotExist = 3017
        ForeignRecordMissingCompound = 3065
        UsedByAnotherTable = 3016
        UsedByAnotherTableCompound = 3066
        ''' <summary>
        ''' The unique-record codes 4876 and 4877 fall between Payroll's 4875
        ''' (DeductionNameMustBeUnique) and 4878 (EmployeeNumberMustBeUnique). Values interleave
        ''' across enumerations, so a new number has to be checked against all of them.
        ''' </summary>
        UniqueUsedByAnotherRecord = 4876
        UniqueUsedByAnotherRecordMulti = 4877
        ForeignRecordMissing = 3018
        AccountWrongClassCode = 4764
        AccountWrongIllegalManadatory = 4766
        AccountWrongTypeCode = 4765
    End Enum

    ''' <summary>
    ''' This is one of the largest enumerations. It holds database file, backup, restore, snapshot
    ''' and mode members, with values from 135 (ErDbBal) to 5786.
    ''' </summary>
    Public Enum Database
        ''' <summary>
        ''' CannotOverwrite (4744) and ErCannotOverwrite (2077) are distinct members of the same
        ''' enumeration with different values.
        ''' </summary>
        CannotOverwrite = 4744
        OpenDatabase = 817
        CreateNew = 1563
        ConvertToLatest = 1625
        SaveDatabase = 935
        DbSaveAsFaild = 947
        DatabaseSelect = 934
        SelectOldYearDatabase = 1726
        DefaultCDVolumeLabel = 1934
        ErFileAlreadyOpen = 2904
        ErFileNotFound = 2905
        ErBusinessInfoIncomplete = 865
        ErDatabaseInfoIncomplete = 866
        ErSampleNotFound = 2068
        ErReBkinvalidzip = 3355
        ErReBknotinzip = 253
        ErDbBkpComplete = 695
        ErDbBkpFailed = 692
        ErDbBkpCannotOverwriteItself = 3351
        ErDbBkpCannotOverwriteActiveFile = 3352
        ErDbBkpExists = 694
        ErDbBkpLastUsedDirNoLongerExists = 3477
        ErDbBkpDestDirNoLongerExists = 3503
        ErDbOk = 736
        ErDbCorrupt = 137
        ErStaticNotFound = 3208
        ErrorOpeningFMProDb = 2032
        ErDbBal = 135
        ErDbNewname = 142
        ErDbNoaccess = 143
        ErRebuildPrevVersion = 1637
        ErDbRepair = 149
        ErRebuildFailed = 5746
        ErDbRestComplete = 806
        ErDbRestFailed = 808
        ErDbRestCannotOverwriteItself = 3356
        ErDbRestDirNoLongerExists = 3478
        ErDbRestDirReadOnly = 3833
        ErDbRestNoFilesFound = 3497
        ErDbRestExists = 807
        ErDbBkpCorrupt = 1519
        ErDbBkpCorruptZip = 1995
        ErEmpVacNotBal = 769
        ErEmpAdvNotBal = 768
        ErDbRestoreBackupDirNoLongerExists = 1948
        ErUpgradeFailed = 1697
        ErUpgradeNotSetToReady = 1985
        NewDatabaseAddingTables = 4735
        NewDatabaseCreating = 4736
        SnapShotFailed = 977
        RestoreError1 = 2146
        RestoreWarning1 = 2147
        DabatbaseReadOnly = 979
        SnapshotDialogRevert = 777
        SnapshotDialogSave = 776
        SnapshotDialogRevert2 = 789
        SnapshotDialogSave2 = 790
        SnapshotIsSaved = 964
        ''' <summary>
        ''' The NewRebuildError numbers in the names do not track the values. For example, 02001 is
        ''' 2034 but 02002 is 2033, and 02007 is 2112 while 02005 is 2113.
        ''' </summary>
        NewRebuildError01001 = 2027
        NewRebuildError01002 = 2342
        NewRebuildError02001 = 2034
        NewRebuildError02002 = 2033
        NewRebuildError02003 = 2078
        NewRebuildError02004 = 2079
        NewRebuildError02005 = 2113
        NewRebuildError02006 = 2114
        NewRebuildError02007 = 2112
        NewRebuildError02008 = 2116
        NewRebuildError02009 = 2117
        SnapshotWarning1 = 2351
        ErCannotOverwrite = 2077
        ErrorOpeningDatabase = 4743
        ''' <summary>
        ''' NotInTransaction (4734) is one above AlreadyInTransaction (4733), so the pair does not
        ''' follow declaration order.
        ''' </summary>
        NotInTransaction = 4734
        AlreadyInTransaction = 4733
        UserCancelled = 4740
        VersionTooRecent = 4741
        UpgradeError = 4742
        FileDoesNotExist = 4739
        ErVersionTooNew = 1638
        ''' <summary>
        ''' The six Snapshot members from SnapshotCantOpen through SnapshotVersionIsDifferent form
        ''' the contiguous run 5781 to 5786.
        ''' </summary>
        SnapshotCantOpen = 5781
        SnapshotDividerDateOnClientOff = 5782
        SnapshotDividerDateOffClientOn = 5783
        SnapshotDividerDateDifferent = 5784
        SnapshotAccountantsIDDifferent = 5785
        SnapshotVersionIsDifferent = 5786
        TitleSelectDatabase = 1644
        TitleExportDatabase = 1645
        SaveAsSameFile = 5751
        T1163CodeMissing = 5062
        T2042CodeMissing = 5063
        ''' <summary>
        ''' The four Str members take 1920 to 1923. The plain Mode members are 1723, 1724, 1725 and
        ''' 1850, so the offset between a pair is not fixed: Normal differs by 197 (1920 − 1723),
        ''' but Final differs by only 73 (1923 − 1850).
        ''' </summary>
        ModeNormalStr = 1920
        ModeMergeableStr = 1921
        ModePendingStr = 1922
        ModeFinalStr = 1923
        ModeNormal = 1723
        ModeFinal = 1850
        ModePending = 1725
        ModeMergeable = 1724
        ''' <summary>
        ''' The client and accountant copy modes (5697 and 5698) have no Str counterpart in this
        ''' enumeration.
        ''' </summary>
        ModeClientCopy = 5697
        ModeAccountantCopy = 5698
    End Enum

    ''' <summary>
    ''' This enumeration has four members. ChqTotal, ChqNetPay and ChqAdvance occupy 685, 686 and
    ''' 687. DeleteQueuedCheques (1379) sits just below Revenue's DeleteQueuedInvoices (1380) and
    ''' DeleteQueuedStatements (1381), so adjacent values are split across two enumerations.
    ''' </summary>
    Public Enum Disbursements
        ChqNetPay = 686
        ChqTotal = 685
        ChqAdvance = 687
        DeleteQueuedCheques = 1379

    End Enum

    ''' <summary>
    ''' This enumeration has four members. 4893 and 4894 sit next to Contacts.ConfirmMerge (4892),
    ''' and this enumeration's ConfirmMerge is 3051.
    ''' </summary>
    Public Enum Enterprise
        ConfirmDelete = 298
        ConfirmMerge = 3051
        ConfirmDeleteHasSplits = 4894
        EnterpriseDescriptionMustBeUnique = 4893
    End Enum
    ''' <summary>
    ''' This enumeration has five members. GridDecimalBad is 965 and GridDecimalInvalid is 967.
    ''' </summary>
    Public Enum Errors
        FilenameBadCharacters = 1715
        PrevFiscalYearUndefined = 5079
        FiscalQuarterUndefined = 5080
        GridDecimalInvalid = 967
        GridDecimalBad = 965
    End Enum

    ''' <summary>
    ''' This enumeration has three members: 2373, 2376 and 3223.
    ''' </summary>
    Public Enum Exceptions
        Unexpected = 2373
        InitializeForm = 2376
        Language = 3223
    End Enum

    ''' <summary>
    ''' This enumeration has eighteen members. The Exp members from ExpBalances (784) to
    ''' ExpSummaryMessage (788) are contiguous, although ExpComplete (786) is declared after
    ''' ExpCancelled (787).
    ''' </summary>
    Public Enum Export
        ''' <summary>
        ''' The DrillExport folder members use 1692, 1693, 1695 and 1696, leaving 1694 out of this
        ''' enumeration. DrillExportInsert is 5425.
        ''' </summary>
        DrillExportFolderCopy = 1692
        DrillExportFolderDelete = 1693
        DrillExportConnect = 1695
        DrillExportFolder = 1696
        DrillExportInsert = 5425
        ErExpDirNotFound = 3834
        ErExpDirReadOnly = 3835
        ExpBalances = 784
        ExpTransactions = 785
        ExpCancelled = 787
        ExpComplete = 786
        ExpCompleteLong = 3299
        ExpEnterpriseAll = 1952
        ExpErrorCreatingFile = 3035
        ExpSummaryMessage = 788
        ExpFileDialogTitle = 2989
        ExpNotAllFMAcctsMapped = 1362
        ConfirmOverwrite = 3819
    End Enum

    ''' <summary>
    ''' This enumeration has six members from 5756 to 5762, and it does not use 5758.
    ''' </summary>
    Public Enum Extensions
        FileSpecDatabase = 5760
        FileSpecBoth = 5761
        AGEXDialogFilter = 5762
        AGACCDialogFilter = 5756
        AGEXBACKUPDialogFilter = 5757
        AGACCBACKUPDialogFilter = 5759
    End Enum

    ''' <summary>
    ''' This enumeration has fifteen members. The RecordType members take 2046 to 2048. Its
    ''' ActionImport (2049) differs from OFX.ActionImport (2816).
    ''' </summary>
    Public Enum FMPro
        DefaultFileTextFMPro = 2035
        OpenDialogTitle = 2037
        OpenDialogFilter = 2038
        ActionImport = 2049
        RecordTypeHarvest = 2046
        RecordTypeSale = 2047
        RecordTypeAdjustment = 2048

        ErVersionTooOld = 2072

        ErRequiredDates = 3790
        ErRequiredCustomer = 2110

        DescriptionAdjustment = 2074

        ''' <summary>
        ''' The ErRequired account members use 2069, 2070, 2071 and 2073. The value 2072 between
        ''' them belongs to ErVersionTooOld.
        ''' </summary>
        ErRequiredAdjustmentAccount = 2073
        ErRequiredDeductionAccount = 2070
        ErRequiredRebateAccount = 2071
        ErRequiredCropAccount = 2069
    End Enum

    ''' <summary>
    ''' This enumeration has eight members, from 5029 to 5891.
    ''' </summary>
    Public Enum FiscalYears
        DateOutsideFiscalYears = 5029
        NoFiscalYearsDefined = 5030
        DateOutsideCurrentFiscal = 5033
        TransactionFiscalConfirmation = 5061
        TransactionFirstFiscalConfirmation = 5819
        TransactionFiscalConfirmationButtonText = 5891
        FirstFiscalMessage = 5813
        DividerDateLastFiscalYearEndDate = 5799
    End Enum

    ''' <summary>
    ''' This enumeration has six members, mixing 1632, 1762, 2381 and the grade members 5240, 5302
    ''' and 5328.
    ''' </summary>
    Public Enum Inventory
        CommodityChangeWarning = 1632
        ErValueRequired = 1762
        ErGradeRequired = 5240
        ErGradeTransfer = 5302
        ErGradeTransferSameGrade = 5328
        ErQtyTransfer = 2381
    End Enum

    ''' <summary>
    ''' This enumeration has two members: 2164 and 2107.
    ''' </summary>
    Public Enum InventoryWizard
        DetailsMessage = 2164
        NoDetailsMessage = 2107
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 4716.
    ''' </summary>
    Public Enum Memorized
        NameMustBeUnique = 4716
    End Enum

    ''' <summary>
    ''' This enumeration has nine members from 5861 to 5894. The digit in a CodeN name is not an
    ''' offset from a base: Code1 is 5861, Code2 is 5864, Code3 is 5865 and Code4AccountHeaderTotal
    ''' is 5867.
    ''' </summary>
    Public Enum NumberedErrors
        CallText = 5866
        ErAcHdrbad = 5870
        ErAcTotbad = 5868
        ErAcTotmiss = 5869
        Code1DoubleReversal = 5861
        Code2ARBalance = 5864
        Code3APBalance = 5865
        Code4AccountHeaderTotal = 5867
        Code4URL = 5894
    End Enum

#Region "OFX"

    ''' <summary>
    ''' This enumeration has fifteen members. DialogFilter (2808) through ActionImport (2816) fill
    ''' every value in that range. The remaining members use 2860, 2861, 2863, 2864, 2866 and 3308.
    ''' </summary>
    Public Enum OFX
        ActionImport = 2816
        DialogFilter = 2808
        DialogTitle = 2809
        OFXCanceled = 2810
        OFXInvalidFile = 2811
        OFXProblemWithFile = 2812
        OFXVersionWarning = 2813
        OFXNoFileSelected = 2814
        OFXNoBankAccountSelected = 2815
        ErNoRecordsFound = 3308
        ActionNA = 2861
        OFXOutofRange = 2860
        OFXTransNoImport = 2863
        OFXTransNoView = 2864
        OFXBankRecConfirmation = 2866
    End Enum
#End Region

#Region "Payroll"

    ''' <summary>
    ''' This is the largest payroll enumeration, with values from 233 (ErPrEmpsel) to 5701
    ''' (PrPayrollRemitWeekly). The comment lines inside it only group members and do not affect any
    ''' value.
    ''' </summary>
    Public Enum Payroll

        'Payroll Constants
        ConfirmPrChequeDelete = 429
        ErPrEmpsel = 233
        ErPrEmpterm = 234
        ErPrNetneg = 235
        ErPrNopayonchq = 239
        ErPrNothingtopost = 241
        ErPrNothingtoremit = 242
        ErPrSin = 246
        ''' <summary>
        ''' The numbers in the two CPPNotRequired names do not relate to their values, 2339 and 896.
        ''' </summary>
        ErPrCPPNotRequired18 = 2339
        ErPrCPPNotRequired70 = 896
        ErPrFirstName = 354
        ErPrLastName = 353
        ErPrBirthDate = 351
        ErPrHireDate = 352

        'Payroll Vacation
        ErPrNoVacation = 713
        ErPrGrossVactionPayZero = 704
        ErPrGrossVactionPayExceed = 705
        ErVacationPayRateInvalid = 2131

        ErPrDuplicateEntry = 682

        ErPrAccruedVacNegative = 3910

        ErPrReverseYESNO = 708

        WarnPayrollIndexDone = 1939

        ErPrCancelChequeEdit = 715

        ErEmployeeIsOwedVacationCannotDelete = 335
        ErEmployeeWithAdvanceCannotDelete = 334
        ErEmployeeStillActiveCannotDelete = 336

        ErPrEmployeeDateTerminated = 2111

        ErPrDeductionNameRequired = 676

        ErEmployeeNumberInvalid = 1249

        'PPIP
        EmployeePPIPInvalidDeduction = 2026

        ErPrPayTypeRequired = 670
        ErPrMaxAnnualContribExceeded = 671
        ErPrMaxAnnualContribNegative = 3531
        ErPrBenefitNameRequired = 3369


        ErPrEmpShareRateNegative = 3530


        'Wizard - Startup
        AddPayTypeCaption = 308
        ''' <summary>
        ''' In the startup captions, each Edit member is one above its Add: pay type 308/309,
        ''' benefit 310/311 and deduction 312/313. This holds only for these three pairs.
        ''' </summary>
        AddBenefitCaption = 310
        AddDeductionCaption = 312
        EditPayTypeCaption = 309
        EditBenefitCaption = 311
        EditDeductionCaption = 313
        PayTyesSetupCaption = 314
        BenefitsSetupCaption = 315
        DeductionsSetupCaption = 316
        EmplyeeSetupCaption = 318
        AddEmplyeeCaption = 319
        EditEmployeeCaption = 320
        RegisterPayrollCaption = 803
        ConfirmPayTypeDelete = 304
        ConfirmEmployeeDelete = 333
        ''' <summary>
        ''' The three MustBeUnique members take 4873 to 4875, and EmployeeNumberMustBeUnique jumps
        ''' to 4878.
        ''' </summary>
        PayTypeNameMustBeUnique = 4873
        BenefitNameMustBeUnique = 4874
        DeductionNameMustBeUnique = 4875
        EmployeeNumberMustBeUnique = 4878
        PrefEmpsReceiveLabelWeeks = 1350
        PrefEmpsReceiveLabelPercent = 1351

        NotRemitted = 1935
        ErPrOutstandingAdvancesToPayBack = 349
        ErPrOutstandingVacationToPay = 350

        ConfirmBenefitDelete = 301
        ConfirmDedctionDelete = 325
        ErPrBenefitonChequeCannotDelete = 299
        ErDeductionOnChequeCannotDelete = 326
        ErDeductionOnEmployeeCannotDelete = 327
        ErPayTypeOnChequeCannotDelete = 305
        ErPayTypeOnEmployeeCannotDelete = 306
        ErDeductionReached = 2340
        ErDeductionExceeded = 2341
        ErInsertFailure = 2149

        'DeductionTag
        ErDeductionInvalidTag = 329

        ErInvalidPayrollAccountNumber = 3173
        ErInvalidPayrollAccountNumberQuebec = 3353
        ErInvalidPayrollAccountNumberQuebecShort = 3354

        ErPrIncomeAcctRequired = 678
        ErPrPayTypeExpAcctRequired = 675
        ErPrLiabAcctRequired = 677
        ErPrPayTypeNameRequired = 674
        ErPrHSFAccountRequired = 932

        'Payroll Remittance Constants
        PrPayrollRemitWeekly = 5701
        ''' <summary>
        ''' The remittance frequencies cannot be computed from a base value. Monthly through
        ''' Annually run 709 to 712, but Weekly (5701) and BiMonthly (5700) were placed far above
        ''' them, with Weekly higher than BiMonthly.
        ''' </summary>
        PrPayrollRemitBiMonthly = 5700
        PrPayrollRemitMonthly = 709
        PrPayrollRemitQuarterly = 710
        PrPayrollRemitSemiAnnually = 711
        PrPayrollRemitAnnually = 712

        PrNewPayType = 1548
        PrNewDeduction = 1549
        PrNewBenefit = 1550

        CloneEmployee = 1955

        ErNoEmployeesToIndex = 2138

        ErInvalidHSFRate = 1460

        'Payroll Entry Window
        ErPrCancelChequeCreation = 714
        ''' <summary>
        ''' ErPrCancelChequeCreation (714) is one below ErPrCancelChequeEdit (715) in the vacation
        ''' group.
        ''' </summary>
        ErPrNetAmount = 706
        ErPrNoDecductions = 707
    End Enum
#End Region

    ''' <summary>
    ''' This enumeration has two members, 2906 and 2907.
    ''' </summary>
    Public Enum Preferences
        PasswordMustMatch = 2906
        PasswordRequired = 2907
    End Enum

    ''' <summary>
    ''' This enumeration has four members. The queue labels for date, invoices and cheques take
    ''' 5484, 5485 and 5486, and chkIncludePrinted is 5871.
    ''' </summary>
    Public Enum Queues
        lblCheques = 5486
        lblInvoices = 5485
        lblDate = 5484
        chkIncludePrinted = 5871
    End Enum

#Region "RL1"


    ''' <summary>
    ''' This enumeration has seven members. Four of its names also appear in T4Info
    ''' (BusinessInfoRequired, EmployeeInfoRequired, InvalidSin and NoEmployeesSelected) with
    ''' different values.
    ''' </summary>
    Public Enum RL1Info
        RequiredRL1Number = 5798
        NoEmployeesSelected = 3342
        EmployeeInfoRequired = 3340
        EmployeeInfoRequiredOther = 3349
        RequiredBoxOSource = 3350
        BusinessInfoRequired = 3339
        InvalidSin = 3341

    End Enum
#End Region

    ''' <summary>
    ''' This enumeration has the most members in the class, ranging from 269 (ErRptNothingtodo) to
    ''' 5621 (RptErrorLaunchingPDF). Members are grouped by name, so value order must not be
    ''' assumed.
    ''' </summary>
    Public Enum Reports
        ''' <summary>
        ''' The members Actual, Details, Projected, Summary and SummaryDetail take 391 to 395. Cash
        ''' (463) and Accrual (464) form their own pair.
        ''' </summary>
        Accrual = 464
        AcctMethod = 3948
        Actual = 391
        BalanceForward = 567
        Cash = 463
        Depreciation = 3949
        DepreciationMax = 3946
        DepreciationNone = 3945
        DepreciationUser = 3947
        Details = 392
        ErBankRecHistoryNothingSelected = 1999
        ErChequePaperSize = 1933
        ErExcelRequired = 3412
        ErInvalidEndDate = 1454
        ErMaxEnterpriseExceeded = 1455
        ErPastYearsBalance = 1661
        ErRatiosNotSetup = 2345
        ErRptNoEnterprise = 584
        ErRptNothingtodo = 269
        ErRptSelect = 2899
        lblActivity = 4763
        NoColumnSelected = 3413
        optActive = 4756
        optAll = 4758
        optAllPeriods = 4030
        optInactive = 4757
        optQ1 = 3559
        optQ2 = 3560
        optQ3 = 3561
        optQ4 = 3562
        Projected = 393
        Rpt5TearInc = 982
        Rpt5YearExp = 983
        RptAccount = 1409
        RptAccountMapReport = 1675
        RptAccountNumber = 3488
        RptAccounts = 1410
        RptAccountsAll = 1411
        RptAccountsEnterprise = 1943
        RptAcctClassCodeReport = 1685
        RptAcctDesc = 984
        RptAcctMethodAccrual = 986
        RptAcctMethodCash = 987
        RptAcctNo = 988
        RptAcctNo2 = 1289
        RptAcctPay = 1439
        RptAcctReceive = 1440
        RptAcctRefReport = 1250
        RptAcctType = 989
        RptAccumDep = 1447
        RptActive = 990
        RptActive2 = 991
        RptAddionalTax = 1426
        RptAdditions = 992
        RptAdjAcctNo1 = 993
        RptAdjAcctNo2 = 994
        RptAdjCCA = 995
        RptAdjCost = 996
        RptAdjustSale1 = 997
        RptAdjustSale2 = 998
        RptAdvanceRepaid = 1554
        RptAdvances = 576
        RptAdvances2 = 999
        RptAfter = 1431
        RptAgedAPReport = 1252
        RptAgedARReport = 1254
        RptAll = 586
        RptAllAccounts = 1448
        RptAmount = 1001
        RptAnnual = 1238
        RptAPReport = 1251
        RptAPReportRec = 1674
        RptARReport = 1253
        RptARReportRec = 1673
        RptAsAt = 691
        RptAsset = 1003
        RptAssets = 598
        RptAssets1 = 1004
        RptAtCost = 1221
        RptAuditNumber = 3492
        RptAvailableEnt = 1540
        RptAverageSalePriceDisclaimer = 2783
        RptBalance = 5010
        RptBalanceDetail = 1005
        RptBalanceReport = 1255
        RptBalanceReport5Year = 1656
        RptBalanceSummary = 1007
        RptBankRecStaleReport = 2883
        RptBankXfr = 1009
        RptBase = 1010
        RptBaseAmt = 1011
        RptBeginningCashOnHand = 1473
        RptBenefit = 1012
        RptBenefits = 1013
        RptBookValue = 1446
        RptBookValues = 689
        RptBox = 1236
        RptBudgetReport = 1258
        RptCalculated = 1015
        RptCalYearPay = 1423
        RptCapAssetReport = 1259
        RptCapAssetsComplete = 1016
        RptCapAssetsCurrent = 1017
        RptCapAssetsPurchase = 1018
        RptCapAssetsSold = 1019
        RptCapGain = 1436
        RptCapGainsPeriod = 1020
        RptCAPITALASSETPURCHASES = 1494
        RptCapitalAssets = 590
        RptCAPITALASSETSALES = 1478
        RptCapLoss = 1437
        RptCardHistory = 1022
        RptCash = 2824
        RptCashBenDed = 3000
        RptCashFlow = 1023
        RptCashFlowReport = 1287
        RptCASHINFLOW = 1510
        RptCASHOUTFLOW = 1489
        RptCashRecReport = 1288
        RptCategory = 1024
        RptCCA = 1025
        RptCcaAccts = 1026
        RptCcaMax = 1027
        RptCCASchedReport = 1292
        RptCcaUser = 1028
        RptCharge = 2827
        ''' <summary>
        ''' RptChargesMinus (5014) and RptPaymentsPlus (5015) sit apart from RptCharge (2827) and
        ''' RptPayments (5034), even though their names are similar.
        ''' </summary>
        RptChargesMinus = 5014
        ''' <summary>
        ''' The five-year chart legends take 1513 (Cur) and 1514 to 1518 for Legend1 to Legend5, so
        ''' Legend n is 1513 + n. The budget legends use 1522 and 1523.
        ''' </summary>
        RptChart5YearLegend1 = 1514
        RptChart5YearLegend2 = 1515
        RptChart5YearLegend3 = 1516
        RptChart5YearLegend4 = 1517
        RptChart5YearLegend5 = 1518
        RptChart5YearLegendCur = 1513
        RptChartAcctReport = 1293
        RptChartBudgetLegend1 = 1522
        RptChartBudgetLegend2 = 1523
        RptCheque = 2825
        RptClaim = 1223
        RptClass = 595
        RptClassNo = 1029
        RptCleared = 1407
        RptCOADetail = 1031
        RptCOASummary = 1032
        RptCommodity = 2900
        RptContact = 5109
        RptCost = 3291
        RptCostOfProductionFiveYearReport = 3236
        RptCostOfProductionReport = 3237
        RptCoverReport = 1295
        RptCredit = 3484
        RptCreditCard = 2826
        RptCurrEarn = 1435
        RptCustList = 1034
        RptCustListReport = 1284
        RptCustListReportSet = 1278
        RptCustMailLabels = 1260
        RptDate = 1035
        rptDate1 = 3975
        RptDebit = 3483
        RptDEBTLIABILITYDECREASES = 1498
        RptDEBTLIABILITYINCREASE = 1482
        RptDeduction = 1036
        RptDeductionCrTag = 3040
        RptDeductions = 1037
        RptDeductionTag = 1424
        RptDepExp = 1441
        RptDepExp10_1 = 1038
        RptDepExpense = 1039
        RptDepExpNot10_1 = 1040
        RptDeposit = 1041
        RptDescription = 1224
        RptDetail = 587
        RptDetailLineType = 3487
        RptDisposalAmt = 1042
        RptDisposalDate = 1043
        RptDollarIn1000s = 2995
        RptDrawings = 578
        RptDrawings2 = 1049
        RptEarnDedReport = 1296
        RptEfficiencyMeasuresFiveYearReport = 2780
        RptEfficiencyMeasuresReport = 2779
        RptEmail = 1536
        RptEmployeeName = 723
        RptEmployer = 1050
        RptEmployerCrRate = 3041
        RptEmpNo = 722
        RptEmpProfReport = 1297
        RptEmpReceive = 1432
        RptEmpYtdReport = 1298
        RptEndBeforeStart = 816
        RptENDINGCASHONHAND = 1505
        RptEnterprise = 1051
        RptEnterprises = 585
        RptEquity1 = 1053
        RptEquity2 = 1054
        RptEQUITYINFLOW = 1484
        RptEQUITYOUTFLOW = 1500
        RptErrorLaunchingPDF = 5621
        RptEx = 1055
        RptExpAccount = 1237
        RptExpEligible = 1229
        RptExpense1 = 1056
        RptExpense2 = 1057
        RptExpense3 = 1058
        RptExpenseCategory = 2784
        RptExpenseCrAccount = 3037
        RptExpenses = 577
        RptEXPENSES_UPPER = 1490
        RptExpenseTotalsComparison = 3093
        RptExpenseUpper1 = 3909
        RptExpNonEligible = 1230
        RptExport = 1370
        RptExternalNotes = 5204
        RptFairMarketValues = 690
        RptFax = 1535
        RptFinancialRatiosFiveYearReport = 2791
        RptFinancialRatiosReport = 2792
        RptFinRatio = 1061
        RptFiveChartReport = 1301
        RptFiveYearComparison = 2778
        RptFMVReport = 1299
        RptFrom = 1290
        RptGENERALASSETPURCHASES = 1492
        RptGENERALASSETSALES = 1476
        RptGenJournal = 1065
        RptGenLedgReport = 1302
        RptGross = 1068
        RptGrossIncome = 2781
        RptGSTAdditionalReturn = 1416
        RptGSTAmount = 3485
        RptGstPaid = 1070
        RptGSTRec = 1438
        RptGstRefund = 1071
        RptGstRemit = 1072
        RptGSTReturnNo = 1400
        RptGstUsed = 1073
        RptHours = 1074
        RptIn = 2994
        RptIncAcct = 1076
        RptIncAcct2 = 1077
        RptIncExpBudget = 1079
        RptIncExpCrAccount = 3038
        ''' <summary>
        ''' The three A warnings take 1373 to 1375 and the three B warnings take 1376 to 1378, so
        ''' each B value is its A value plus 3. For example, Warn2A is 1374 and Warn2B is 1377.
        ''' </summary>
        RptIncExpWarn1A = 1373
        RptIncExpWarn1B = 1376
        RptIncExpWarn2A = 1374
        RptIncExpWarn2B = 1377
        RptIncExpWarn3A = 1375
        RptIncExpWarn3B = 1378
        RptIncome = 575
        RptIncomeDesc = 1081
        RptIncomeNonQualify = 1082
        RptIncomeOther = 1083
        RptIncomeQualify = 1084
        RptIncomeSpace = 1511
        RptIncomeTotalsComparison = 3092
        RptIncomeUpper1 = 1085
        RptIncomeUpper2 = 1086
        RptInput = 1087
        RptInternalNotes = 5203
        RptInvAcct1 = 1088
        RptInvAcctDesc = 1091
        RptInvAccts = 1089
        RptInvAdj = 1090
        RptInvAdjAcctDesc = 1537
        RptInvAdjAccts = 1092
        RptInvAdjCurrent = 1093
        RptInvAdjPeriods = 1094
        RptInvAdjPrevious = 1095
        RptInvAdjust = 1546
        RptInvalid1163LineNoFed = 1712
        RptInvalid1163LineNoNonFed = 1538
        RptInvalid2042LineNo = 1539
        RptInvalidAcctNo = 1542
        RptInvalidDate = 954
        RptInvalidLineNo = 1398
        RptInvalidNisaFed = 1711
        RptInvalidNisaNonFed = 1397
        RptInvalidT1163Fed = 1710
        RptInvalidT1163NonFed = 1396
        RptInventory = 1096
        RptINVENTORY_SPACE = 1507
        RptINVENTORY_UPPER = 1506
        RptInventoryDesc = 1097
        RptInvoice = 2821
        RptItemsCleared = 1527
        RptLeave = 1099
        RptLeave2 = 1100
        RptLiabilities = 599
        RptLiabilities1 = 1101
        RptLiabilities2 = 1102
        RptLiabilityCrAccount = 3039
        RptLineDesc = 1104
        RptLineNo = 1105
        RptLOANADDITIONS = 1480
        RptLoanAmort = 1430
        RptLOANPAYMENTS = 1496
        RptLoanReport = 1313
        RptMandAccs = 1109
        RptMandAdj = 1110
        RptMandAdjCurrent = 1111
        RptMandAdjPrevious = 1112
        RptMax = 1114
        RptMaxContribution = 3090
        RptMaxCRA = 1219
        RptMemo = 3490
        RptMonthIncExp = 1116
        RptNA = 1117
        RptNetBookValue = 1672
        RptNetInc = 1119
        RptNetIncAdjust = 1120
        RptNetIncDep1 = 1121
        RptNetIncDep2 = 1122
        RptNetLoss = 1123
        RptNetLossAdjust1 = 1124
        RptNetLossAdjust2 = 1125
        RptNetPIncome = 1127
        RptNetPLoss = 1128
        RptNetWorth = 603
        RptNetWorthReport = 1314
        RptNewYear = 955
        RptNisaLinesFed = 1703
        RptNisaLinesNonFed = 1129
        RptNisaRef = 1130
        RptNo = 1131
        RptNoAccountsSelected = 2163
        RptNoCheque = 1388
        RptNoDates = 570
        RptNoDepCalc = 1132
        RptNoEmpName = 1386
        RptNoEmpNos = 1385
        RptNoEmpTags = 1384
        RptNoInvoice = 1387
        RptNoName = 1133
        RptNonCash = 1134
        RptNoPrinters = 981
        RptNoRemit = 1390
        RptNoStatement = 1389
        RptNotAssetAcct = 1336
        RptNotBankAcct = 1337
        RptNotCashflow = 1392
        RptNotCleared = 1408
        RptNotIncome = 1393
        RptNotInvAcct = 1332
        RptNotSpecified = 571
        RptNotT1163Fed = 1709
        RptNotT1163NonFed = 1395
        RptNotT2042 = 1391
        rptNotUsed = 1433
        RptNumber = 1225
        RptOb = 1135
        RptOfDisp = 1222
        RptOfYear = 1220
        ''' <summary>
        ''' The One, Teen, Ten and Thousands groups take 605 to 637, but the values follow the
        ''' alphabetical order of the names and not the words in them. RptOneEight is 605,
        ''' RptOneFive is 606 and RptOneFour is 607, so a number cannot be derived from a name.
        ''' </summary>
        RptOneEight = 605
        RptOneFive = 606
        RptOneFour = 607
        RptOneHalfOf = 1136
        RptOneNine = 608
        RptOneOne = 609
        RptOneSeven = 610
        RptOneSix = 611
        RptOneThree = 612
        RptOneTwo = 613
        RptOneZero = 614
        RptOpenBalance = 1137
        RptOpeningBalance = 1413
        RptOriginalCost = 1138
        RptOtherInfo = 1240
        RptOtherRevenue = 1226
        RptOutstandingItems = 1528
        RptPaidBy = 2823
        RptPartnerInfo = 1241
        RptPayCharge = 1140
        RptPayments = 5034
        RptPaymentsPlus = 5015
        RptPayNoStatusSelected = 2160
        RptPayRegisterReport = 1316
        RptPayroll = 1141
        RptPayrollAccountNumber = 3111
        RptPayType = 1142
        RptPayTypes = 1143
        RptPayYear = 1368
        RptPercent = 1521
        RptPercentBusiness = 1146
        RptPercentOfGrossIncome = 2890
        RptPersAcctNo = 1147
        RptPersListing = 1150
        RptPersListReport = 1286
        RptPersListReportSet = 1282
        RptPersMailLabels = 1262
        RptPERSONALADVANCES = 1486
        RptPERSONALDRAWINGS = 1502
        RptPhone = 1533
        RptPrice = 2820
        RptPrintCheque = 1294
        RptPrintInvoice = 1312
        RptPrintStatement = 1324
        RptProceeds = 1153
        RptProductionUnitCostingByAccount = 2662
        RptProductionUnitCostingByEnterprise = 2663
        RptProductionUnitCostingSummary = 2661
        RptPSTAdditionalReturn = 1670
        RptPSTAmount = 3486
        RptPstPaid = 1668
        RptPSTReceive = 1442
        RptPSTRemit = 3482
        RptPstReturnNo = 572
        RptPstUsed = 1669
        RptPurchaseDate = 1154
        RptPurchaseDetail = 1155
        RptPurchaseReport = 1319
        RptPurchaseReportShort = 5212
        RptPurchaseSummary = 1156
        RptQty = 1157
        RptQtyLabel = 1158
        RptQuantity = 2819
        RptRate = 1159
        RptRateIntReport = 1322
        RptRatio = 2782
        RptRecapCCA = 1161
        RptReceiveCharge = 1162
        RptReference = 3491
        RptReferenceHeader = 5047
        RptRemitReport = 1323
        RptReprint = 2822
        RptRetainEarn = 1434
        RptReturnNumber = 5110
        RptRL1 = 3001
        RptRl1Report = 1321
        RptRl1SummReport = 1320
        RptSalesAnd = 1164
        RptSalesComparisonReport = 2161
        RptSalesDetail = 1165
        RptSalesReport = 1318
        RptSalesReportShort = 5213
        RptSalesSummary = 1166
        RptSectionName = 1167
        RptSelectEnt = 1541
        RptShareInfo = 1233
        RptStartAfterEnd = 815
        RptStatActive = 1169
        RptStateFarm = 1231
        RptStatLeave = 1170
        RptStatTerm = 1171
        RptStatus = 724
        RptStatutory = 3036
        RptSubTotal = 1172
        RptSummary = 588
        RptSummIncExp = 1239
        RptSupMailLabels = 1261
        RptSupplierListing = 1173
        RptSuppListReport = 1285
        RptSuppListReportSet = 1280
        RptT1163LinesFed = 1704
        RptT1163LinesNonFed = 1174
        RptT1163RefFed = 1705
        RptT1163RefNonFed = 1175
        RptT1163Report = 2903
        RptT2042Lines = 1242
        RptT2042Ref = 1176
        RptT2042Report = 1326
        RptT4 = 1177
        RptT4Report = 1327
        RptT4SummReport = 1328
        RptTag = 721
        RptTaxCredit = 1227
        RptTaxInfo = 1232
        rptTaxRegNo = 2830
        ''' <summary>
        ''' The Teen group runs from 616 (RptTeenEighteen) to 625 (RptTeenZero), and the Ten group
        ''' continues at 626.
        ''' </summary>
        RptTeenEighteen = 616
        RptTeenEleven = 617
        RptTeenFifteen = 618
        RptTeenFourteen = 619
        RptTeenNineteen = 620
        RptTeenSeventeen = 621
        RptTeenSixteen = 622
        RptTeenThirteen = 623
        RptTeenTwelve = 624
        RptTeenZero = 625
        RptTenEight = 626
        RptTenFive = 627
        RptTenFour = 628
        RptTenNine = 629
        RptTenOne = 630
        RptTenSeven = 631
        RptTenSix = 632
        RptTenThree = 633
        RptTenTwo = 634
        RptTerminated = 1179
        RptTerminated2 = 1180
        ''' <summary>
        ''' The three Thousands members are 635 (One), 636 (Three) and 637 (Two). Like the groups
        ''' above, they follow name order rather than the word order.
        ''' </summary>
        RptThousandsOne = 635
        RptThousandsThree = 636
        RptThousandsTwo = 637
        RptTo = 1291
        RptTotal = 1181
        RptTotalAdvances = 580
        RptTotalAdvances2 = 1182
        RptTotalAssets2 = 1183
        RptTOTALCAPITALASSETPURCHASES = 1495
        RptTotalCapitalAssets = 596
        RptTOTALCAPITALASSETSALES = 1479
        RptTOTALCASHINFLOW = 1488
        RptTOTALCASHOUTFLOW = 1504
        RptTOTALDEBTLIABILITYDECREASES = 1499
        RptTOTALDEBTLIABILITYINCREASE = 1483
        RptTotalDrawings = 582
        RptTotalDrawings2 = 1184
        RptTotalEquity = 1185
        RptTOTALEQUITYINFLOW = 1485
        RptTOTALEQUITYOUTFLOW = 1501
        RptTotalExpense = 1186
        RptTotalExpenses = 581
        RptTOTALEXPENSES_UPPER = 1491
        RptTOTALGENERALASSETPURCHASES = 1493
        RptTOTALGENERALASSETSALES = 1477
        RptTotalIncome = 579
        RptTotalIncome2 = 1187
        RptTotalIncomeSpace = 1512
        RptTOTALINVENTORY = 1508
        RptTotalLiab = 1188
        RptTOTALLOANADDITIONS = 1481
        RptTOTALLOANPAYMENTS = 1497
        RptTOTALPERSONALADVANCES = 1487
        RptTOTALPERSONALDRAWINGS = 1503
        RptTotInvAdjust = 1547
        RptTransDesc = 1467
        RptTransNo = 1234
        RptTransReport = 1329
        RptTransType = 3493
        RptTrialReport = 1330
        RptUCCBegin = 1190
        RptUCCEnd = 1191
        RptUnit = 3239
        RptUserDep = 1192
        RptVacPay = 1425
        RptWeeks = 1520
        RptWithdrawal = 1193
        RptYearEnded = 688
        RptYearEndReport = 1331
        RptYes = 1194
        RptZero = 1195
        RtpAdvancedInventoryReport = 5031
        RtpInventoryReport = 1311
        Summary = 394
        SummaryDetail = 395
        TitlePrintPreview = 3305
    End Enum

#Region "Revenue Canada"

    ''' <summary>
    ''' This enumeration has twenty-three members. The InvPrt column headers take 476 to 481, plus
    ''' AmountApplied at 976. The misspelled ACrSelColumnHeade prefix on the first member is part of
    ''' its name.
    ''' </summary>
    Public Enum Revenue
        ACrSelColumnHeadeAuditNumber = 5216
        ACrSelColumnHeaderBalance = 506
        ACrSelColumnHeaderDate = 503
        ACrSelColumnHeaderDesc = 505
        ACrSelColumnHeaderTransNo = 504
        ACrSetuplColumnHeaderAcctNo = 534
        ACrSetuplColumnHeaderAcctType = 533
        ACrSetuplColumnHeaderAmount = 520
        ACrSetuplColumnHeaderDate = 519
        ACrSetuplColumnHeaderDtlAmount = 554
        ACrSetuplColumnHeaderGST = 535
        ACrSetuplColumnHeaderNumber = 518
        ACrSetuplColumnHeaderPST = 1667
        ''' <summary>
        ''' These two members, 1380 and 1381, continue Disbursements.DeleteQueuedCheques (1379)
        ''' across an enumeration boundary.
        ''' </summary>
        DeleteQueuedInvoices = 1380
        DeleteQueuedStatements = 1381
        ErACrApplied = 508
        InvPrtColumnHeaderAmount = 480
        InvPrtColumnHeaderAmountApplied = 976
        InvPrtColumnHeaderDate = 477
        InvPrtColumnHeaderDescription = 479
        InvPrtColumnHeaderNumber = 478
        InvPrtColumnHeaderPrinted = 481
        InvPrtColumnHeaderSel = 476
    End Enum

#End Region

#Region "Setup"

    ''' <summary>
    ''' Values here range from 1716 to 5479. The historical members cluster between 2030 and 2125,
    ''' but they are not contiguous.
    ''' </summary>
    Public Enum Setup
        ErPaRL1NumberInvalid = 1940
        ErOpBalInitialZero = 5479
        ErOpBalInitialInvZero = 1994
        ErSeOpBalNoOffset = 2167
        ErSeOpBalNotEditable = 1986
        OpBalMustUseInvAdj = 1996
        HistoricalPayablesCaption = 2031
        HistoricalReceivablesCaption = 2030
        HistoricalPayableCaption = 2052
        HistoricalReceivableCaption = 2053
        HistoricalGridNewCaption = 2124
        HistoricalGridOldCaption = 2123
        HistoricalGridTitleCustomer = 2118
        HistoricalGridTitleSupplier = 2119
        HistoricalNewControlAccountAmount = 2120
        HistoricalNewDelete = 2125
        ExistingHistoricalsTotal = 2059
        NewHistoricalsTotal = 2060
        HistoricalTotalWinGOLDneeded = 2067
        HistoricalImportNotComplete = 2066
        ''' <summary>
        ''' The cheque-template members use 1926, 1927, 1930 and 1932. The invoice-template members
        ''' mirror their names at 2800 to 2803, in reverse order.
        ''' </summary>
        ErChequeTemplateUniqueName = 1926
        ErChequeTemplateNameRequired = 1927
        ConfChequeTemplateReset = 1932
        ConfChequeTemplatePaperChange = 1930
        JpegDialogFilespec = 1928
        ProblemLoadingPictureFile = 1929
        ErInvoiceTemplateUniqueName = 2803
        ErInvoiceTemplateNameRequired = 2802
        ConfInvoiceTemplateReset = 2801
        ConfInvoiceTemplatePaperChange = 2800

        CancelHistoricalEntry = 2115
        WarnEditNotMerged = 1849
        WarnEditNotMergedFMV = 2865
        WarnEditOverwritten = 1949
        WarnRL1NumberInUse = 1716
        AcctListInvAdjButton = 2001
        AcctListOpBalButton = 2000
        AcctListHistButton = 2065
    End Enum

#End Region

#Region "Starter Database Setup"
    ''' <summary>
    ''' This enumeration has two members, 929 and 941.
    ''' </summary>
    Public Enum Starter
        StColHdrAccountCategory = 929
        DefaultEnterprise = 941
    End Enum
#End Region

    ''' <summary>
    ''' This enumeration has eleven members. The lbl members use 2093 to 2101 with gaps, plus 2157
    ''' and 2767, so the step order cannot be taken from the values.
    ''' </summary>
    Public Enum StartupWizard
        FormTitle = 2090
        lblBusinessNameTitle = 2099
        lblYearEndTitle = 2094
        lblStartupDateTitle = 2095
        lblTransStartTitle = 2096
        lblAccountsTitle = 2098
        lblFinishTitle = 2101
        lblFinishTitle2 = 2157
        lblProvinceTitle = 2093
        WarningNoCategory = 2166
        lblFeaturesTitle = 2767
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 3079.
    ''' </summary>
    Public Enum SystemMsg
        SystemError = 3079
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-two members. Updated is not a fixed step from Added:
    ''' CapitalAsset is 5515 to 5516 (+1), T1163Code is 5787 to 5789 (+2), T2042Code is 5790 to 5793
    ''' (+3) and Transaction is 5522 to 5812.
    ''' </summary>
    Public Enum SyncronizationLog
        AddedAccount = 5517
        AddedCapitalAsset = 5515
        UpdatedCapitalAsset = 5516
        AddedCCASchedule = 5520
        UpdatedCCASchedule = 5521
        AddedContact = 5518
        AddedMemorizedTransaction = 5523
        UpdatedMemorizedTransaction = 5524
        AddedTransaction = 5522
        UpdatedTransaction = 5812
        UpdatedTaxForcaster = 5525
        UpdatedAgristability = 5526
        AddedT1163Code = 5787
        UpdatedT1163Code = 5789
        AddedT2042Code = 5790
        UpdatedT2042Code = 5793
        AddedAgriStabilityCommodity = 5791
        UpdatedAgriStabilityCommodity = 5792
        AddedOptionalMandatoryInventoryAdjustments = 5794
        UpdatedOptionalMandatoryInventoryAdjustments = 5795
        ObjectStringTransaction = 5797
        UpdatedAccountantNotes = 5816
    End Enum

#Region "Tax Returns"
    ''' <summary>
    ''' This enumeration has eight members. The three TaxMsg members take 699, 700 and 701 as Zero,
    ''' Refund and Remitt.
    ''' </summary>
    Public Enum Tax
        CaptionTax = 726
        ConfirmTax = 716
        TaxMsgRefundRP = 700
        TaxMsgRemittRP = 701
        TaxMsgZeroRP = 699
        MsgPosting = 725
        TaxTransactionDescription = 717
        CutoffTax = 1623
    End Enum

#End Region

    ''' <summary>
    ''' This enumeration has seven members from 3795 to 5069, and every name ends in TT.
    ''' </summary>
    Public Enum ToolTips
        btnEditTT = 3795
        btnHelpTT = 3878
        btnMemorizeAddTT = 3822
        btnMemorizeLoadTT = 3823
        btnEditNotesTT = 5069
        btnDescriptionEditTT = 4220
        btnEditTransactionDetailsTT = 4221
    End Enum


    ''' <summary>
    ''' Values here range from 1568 to 5780. The AccountMap tips take 3080 to 3084, and the
    ''' inventory tips take 3085 to 3088.
    ''' </summary>
    Public Enum Tips
        AccountMapInitialTipScreen = 3083
        AccountMapAccountMapInitial = 3081
        AccountMapAccountMapAdd = 3080
        AccountMapUpdateSelected = 3084
        AccountMapChartPreview = 3082
        OpBalDisplaysHistoricalsScreen = 2002
        OpBalDisplaysInvAdjScreen = 1998
        OpBalARorAP = 5780
        TipReverseTransactions = 1606
        TipDelAcct = 1573
        TipUsingFileSaveSnapshot = 1612
        TipSettingPSA = 1609
        TipNegativeChequeAmount = 1597
        TipTransactionEditOld = 3089
        TipCashChargeNoChange = 1568
        TipMemorize = 1593
        TipMultTran = 1596
        TipMultPOS = 1595
        TipMultGJ = 1594
        TipEditTransaction = 2348
        TipInvQuantity = 3086
        TipInvDetails = 3085
        TipInvValue = 3088
        TipInvTransfer = 3087
        TipPrDeductionTags = 1600
        TipPrRemitCard = 1602
        TipPrEmpQuebecTaxTable = 1601
        TipCommodityDetailEditExpense = 3293
        TipCommodityDetailEditProduction = 3306
        TipInvAdjRef = 1591
        TipAccountCopyOpen = 5766
    End Enum

#Region "Tools"
    ''' <summary>
    ''' This enumeration has eight members. They use 2150 to 2156 and 2158, while 2157 belongs to
    ''' StartupWizard.lblFinishTitle2.
    ''' </summary>
    Public Enum Tools
        ProdUnitNetIncomePer = 2152
        IncomeAccounts = 2155
        ExpenseAccounts = 2156
        ProdUnitIncomePer = 2150
        ProdUnitIncomePerTotal = 2154
        ProdUnitExpensePer = 2151
        ProdUnitExpensePerTotal = 2153
        ReportQuantityTitle = 2158
    End Enum
#End Region

#Region "Transaction"
    ''' <summary>
    ''' This enumeration has values from 42 (ErInvOpBalBad) to 5694 (ErMultiOverPayment). Its
    ''' ErCapitalAssetSaleBeforePurchaseDate (5550) differs from the member of the same name in
    ''' AccountantSync (5596).
    ''' </summary>
    Public Enum Transactions
        ConfirmExceedCreditLimit = 396
        ConfirmInvAutoAdjment = 418
        ConfirmInventoryNoGrade = 5256
        ConfirmInvZeroAdj = 398
        ConfirmMemorizedDelete = 365
        ConfirmOverWriteMemorized = 372
        ConfirmReverse = 673
        ConfirmReverseHistorical = 1959
        ConfirmUseTransNum = 397
        DocTypePS = 2054
        ErAcctNoType = 684
        ErApHistdocbal = 64
        ErApNopayables = 2996
        ErApOpennotsel = 67
        ErArApPaidOffSet = 5321
        ErArApPaymentToLarge = 2129
        ErArApSignsDontMatch = 2081
        ErArHistdate = 73
        ErArHistdocbal = 74
        ErArNopayables = 3034
        ErArStatementpref = 80
        ErBankRecInvalidStatementDate = 1338
        ErCantApplyPaymentToReversedCharge = 2108
        ''' <summary>
        ''' The ErCantEdit and ErCantReverse members from 1900 to 1917 fill that whole range.
        ''' Edit-to-Reverse steps are not uniform: GST is 1900 to 1910 (+10), but ChargePmt is 1906
        ''' to 1909 (+3). ErCantEditNotFound is 1919.
        ''' </summary>
        ErCantEditGST = 1900
        ErCantEditNotFound = 1919
        ErCantEditOpenBalance = 1901
        ErCantEditPayroll = 1902
        ErCantEditPayrollRemit = 1903
        ErCantEditPST = 1904
        ErCantEditReverse = 1905
        ErCantFullyEditChargePmt = 1906
        ''' <summary>
        ''' The later pairs run in the opposite direction, with Reverse below Edit:
        ''' NegativeInventory is 1957/1956 and WhenSold is 5549/5548.
        ''' </summary>
        ErCantFullyEditNegativeInventory = 1957
        ErCantFullyEditPurchaseHasSubs = 1907
        ErCantFullyEditPurchaseWhenSold = 5549
        ErCantFullyEditYearEnd = 1908
        ErCantReverseChargePmt = 1909
        ErCantReverseGST = 1910
        ErCantReverseNegativeInventory = 1956
        ErCantReverseOpenBalance = 1911
        ErCantReversePayroll = 1912
        ErCantReversePayrollRemit = 1913
        ErCantReversePST = 1914
        ErCantReversePurchaseHasSubs = 1915
        ErCantReversePurchaseWhenSold = 5548
        ErCantReverseReverse = 1916
        ErCantReverseYearEnd = 1917
        ErCantReverseYearEndHistoricals = 1954
        ErCapitalAssetSaleBeforePurchaseDate = 5550
        ErCutOffDateRequired = 3855
        ErDcDelrefacct = 157
        ErDcDesc = 158
        ErDcDocacctno = 159
        ErDcDocintbal = 161
        ErDcDocno = 162
        ErDcGjcreditactive = 165
        ErDcGjdebitactive = 166
        ErDcGjinvqtysign = 167
        ErDcGjinvqtyzero = 168
        ErDcGjinvunder = 169
        ErDcGjpaybacct = 170
        ErDcGjqtysgn = 171
        ErDcGjrecvacct = 172
        ErDcGjrevsoldca = 173
        ErDcGstbad = 174
        ErDcInvqtytot = 176
        ErDcMemNameRequired = 1936
        ErDcMemo = 3879
        ErDcNocust = 177
        ErDcNogstinperiod = 179
        ErDcNogstqstinperiod = 1671
        ErDcNopstinperiod = 181
        ErDcNosupp = 183
        ErDcNotrans = 184
        ErDcOutofbal = 186
        ErDcQtytotbad = 187
        ErDcSameBankForTransfer = 2025
        ErDcSubtorefacct = 188
        ErDcTotalBad = 5244
        ErDcTransacctno = 189
        ErDcTranstypebad = 190
        ErDcTypebad = 192
        ErGenJInventoryZero = 1465
        ErGJInvAmountZeroQuantityGTZero = 5376
        ErGJInvQuantityZeroAmountGTZero = 2139
        ErGJMissingMemo = 2344
        ErGJOutofBalance = 538
        ErInvalidAmount = 1401
        ErInvOpBalBad = 42
        ErInvtQtyNegative = 952
        ErMultiOverPayment = 5694
        ErNameAddBad = 364
        ErNoGstTypeAcct = 1372
        ErNoTransGen = 793
        ErOpBalMIxedSign = 1992
        ErOpBalOffsetInvalid = 1993
        ErZeroARAP = 1646
        Fixed = 528
        InvoiceFaxLabel = 1977
        InvoicePhoneEveningLabel = 1979
        InvoicePhoneLabel = 1976
        lblAcctNo = 469
        lblAcctNoBankTrans = 470
        OpenBalAdjustmentAP = 1942
        OpenBalAdjustmentAR = 1941
        OpenBalNumber = 1636
        Reverse = 672
        StatementsInQueue = 2029
        TranCashRecapGridHeaderAccount = 679
        TranCashRecapGridHeaderCharge = 680
        TranCashRecapGridHeaderPayment = 681
        ''' <summary>
        ''' The transaction detail grid headers take 380 to 384, the selection grid headers take 373
        ''' to 377, and the recap column headers take 483 to 488.
        ''' </summary>
        TranDetEditGridHeaderAccount = 380
        TranDetEditGridHeaderCredit = 384
        TranDetEditGridHeaderDebit = 383
        TranDetEditGridHeaderDescription = 381
        TranDetEditGridHeaderQuantity = 382
        TransactionEditTitleEdit = 1960
        TransAutoInventory = 1458
        TransDescDepreciation = 1452
        TransDescTerminalLoss = 1453
        TransDetailColumnHeaderType = 438
        TransDetailCustomer = 473
        TransDetailSupplier = 472
        TransEditTitleReadOnly = 969
        TransEditTitleReadWrite = 968
        TranSelButtonEdit = 378
        TranSelButtonReverse = 379
        TranSelGridHeaderAmount = 377
        TranSelGridHeaderDate = 373
        TranSelGridHeaderDescription = 376
        TranSelGridHeaderTransactionNo = 375
        TranSelGridHeaderTransactionType = 374
        TransRecapColumnHeaderAccount = 483
        TransRecapColumnHeaderCredit = 488
        TransRecapColumnHeaderDebit = 487
        TransRecapColumnHeaderDesc = 484
        TransRecapColumnHeaderLabel = 486
        TransRecapColumnHeaderQty = 485
        TrDescOpeningBalance = 812
        TrDescOpeningBalanceAdjustment = 1984
        WarnGJCaptialAsset = 2148
        WarnGSTReverse = 1561
        WarnPSTReverse = 1958
        WarnRMTReverse = 1562
    End Enum

#End Region

#Region "Conversion"
    ''' <summary>
    ''' This enumeration's values range from 4872 (Done) to 5822 (ResultSuccessReport).
    ''' ResultSuccess (5128) is one below ResultFail (5129).
    ''' </summary>
    Public Enum Conversion

        ErConvCapitalAssetWithInvalidCCAClas = 5163
        ErConvCapitalAssetInvalidDate = 5164
        ErConvPrefNoASProvince = 5161
        erConvEmployeesDateTerminatedInvalid = 5183

        ErConvContactsBlankFirstName = 5159
        ErConvContactsBlankLastName = 5160
        ErConvContactsDupName = 5157

        ErConvEnterpriseDoesNotExist = 5315
        ErConvAccountDoesNotExist = 5314
        ErConvContactDoesNotExist = 5316

        ErConvBenefitsDuplicates = 5166
        ErConvDeductionsDuplicates = 5165
        ErConvEmployeesDuplicates = 5167
        ErConvPayTypesDuplicates = 5211
        ErConvEmployeesNumberBlank = 5186

        ErConvEmployeesFirstNameInvalid = 5331
        ErConvEmployeesLastNameInvalid = 5332
        ErConvEmployeesAdvanceInvalid = 5324
        ErConvPayrollInfoVacationPaySettingsInvalid = 5372

        ErConvMemTransDupName = 5170
        ErConvMemTransDescriptionInvalid = 5171
        erconvMemTransDetailsAcctInvalid = 5184
        erconvMemTransInvalid = 5238

        'transaction errors
        ErConvTransDatesOutsideFiscal = 5194
        ErConvTransDetailsAcctNoNotExist = 5237
        ErConvTransDetQtyInvalid = 5187

        ErConvTransDetailInsertCapitalAsset = 5246

        ErConvBankRecHistoryDateInvalid = 5173

        ErConvAccountsDescriptionInvalid = 5175
        ErConvBusInfoProvinceInvalid = 5176
        ErConvBusInfoGSTNameInvalid = 5177
        ErConvBusInfoPSTNameInvalid = 5178
        ErConvBusInfoPSTBasisInvalid = 5179
        ErConvBusInfoPSTDetailInvalid = 5180
        ErConvAccountsInvAdjAcctInvalid = 5181
        ErConvAccountsNotPostable = 5319
        ErConvAccountsBusinesPercentInvalid = 5182
        ErConvBankRecInfoAcctInvalid = 5185
        ErConvCapitalAssetsInvalidOriginalCost = 5242
        ErConvCapitalAssetInvalidAdjustedCost = 5243
        ErConvCCAScheduleInvalidAcct = 5252
        ErConvCapitalAssetDescriptionInvalid = 5306
        ErConvAccountsPrimaryWithBalance = 5317
        ErConvCCASchedMaxRateTooHigh = 5329
        ErConvCCASchedUserRateTooHigh = 5330
        ErConvPrefAccountNotSet = 5162

        ''' <summary>
        ''' The Rbd members use 5141 and 5143 to 5151. This enumeration does not use 5142, and
        ''' ErConvRbdOutofBalance (5149) is declared after 5150 and 5151.
        ''' </summary>
        ErConvRbdBankDetailInvalid = 5141
        ErConvRbdAROutofBalance = 5143
        ErConvRbdAPOutofBalance = 5144
        ErConvRbdARRefReversed = 5145
        ErConvRbdAPRefReversed = 5146
        ErConvRbdARRefNonExistant = 5147
        ErConvRbdAPRefNonExistant = 5148
        ErConvRbdMandatory = 5150
        ErConvRbdNonPostableRef = 5151
        ErConvRbdOutofBalance = 5149
        ErConvAccountsInventoryWithNoInvAdjAcct = 5313

        ErConvAccountsInvalidClassCode = 5333

        ErConvCapitalAssetAdjustedCost = 5172

        ''' <summary>
        ''' ErChooseValidSource (5117) and ErDestFileExists (5118) fall into a gap of frmConvert,
        ''' whose members use 5111 to 5116 and 5121 to 5124.
        ''' </summary>
        ErChooseValidSource = 5117
        ErDestFileExists = 5118
        ErInvalidYearEndMode = 5126
        ResultFail = 5129
        ResultSuccess = 5128
        ResultSuccessReport = 5822
        Done = 4872
        Converting = 5318

        ErRptInformation = 5192
        ErRptAbortActionRequired = 5193

        AddedByConversion = 5245
    End Enum

#End Region

    ''' <summary>
    ''' This enumeration has values from 5595 to 5818. The four ErCantEdit/ErCantReverse members for
    ''' Accountant and Client take 5626 to 5629, with Reverse below Edit.
    ''' </summary>
    Public Enum AccountantSync
        ErCantEditAccountant = 5628
        ErCantEditClient = 5629
        ErCantReverseAccountant = 5627
        ErCantReverseClient = 5626
        ErCapitalAssetAlreadySold = 5595
        ErCapitalAssetSaleBeforePurchaseDate = 5596
        ErDataFileException = 5603
        ErDataFileExceptionClient = 5680
        ErDataFileExceptionExportClient = 5689
        ErDataFileNotAccountantsCopy = 5601
        ErDataFileNotLinked = 5602
        ErDividerDateAccountant = 5624
        ErDividerDateClient = 5625
        ErFileNotFound = 5604
        ErInvalidZip = 5605
        ErPayableOverPaid = 5599
        ErPaymentCantApplyToReversedPayable = 5600
        ErPaymentCantApplyToReversedReceivable = 5597
        ErReceivableOverPaid = 5598
        ErReversedPayableHasPayment = 5817
        ErReversedReceivableHasPayment = 5818
        FileExistsCantOverwrite = 5681
        FileExistsCantOverwriteExportClient = 5690
        MainMenuTitleAccountant = 5637
        MainMenuTitleClient = 5638
        NoChangesWereMade = 5622
        RptError = 5725
    End Enum

    ''' <summary>
    ''' This enumeration has seven members. The ImportXML members use 3445 to 3447, followed by
    ''' ImportSuccessful at 3453.
    ''' </summary>
    Public Enum AgriStability
        ExportFolder = 5872
        ExportFolderMessage = 5873
        ImportSuccessful = 3453
        ImportXMLParseError = 3446
        ImportXMLWrongRoot = 3445
        ImportXMLWrongVersion = 3447
        TypeDescriptionAndCodeMustBeUnique = 4774
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 5893 and 818.
    ''' </summary>
    Public Enum AppUtility
        ErAnalyst2012NotFound = 5893
        ErFieldMasterNotFound = 818
    End Enum

    ''' <summary>
    ''' This enumeration has twenty members. The Title variants take 4770 to 4773 in reverse name
    ''' order, and the plain Title is 950.
    ''' </summary>
    Public Enum Application
        ActivationSuccess = 2338
        CloseConfirmation = 2337
        ConfirmationTitle = 970
        ErDBOver20Transactions = 1334
        ErInvalidActNo = 1244
        ErInvalidSerNo = 1245
        ErNoRecordFound = 1382
        ErPdfManualErrorLaunching = 1843
        ErPdfManualMissing = 1842
        ErScriptMissing = 1630
        NotANumber = 2349
        NumberOutsideLimits = 2350
        PayrollActivationSuccess = 2793
        PayrollActivationWarning = 2794
        PleaseCall = 2380
        Title = 950
        TitleBeta = 4772
        TitleChanges = 4773
        TitleFile = 4771
        TitleVersion = 4770
    End Enum

    ''' <summary>
    ''' This enumeration has twenty members. The grid balance headers use 400, 5011 and 5012. Its
    ''' ConfirmDelete (419) and ConfirmMerge (4892) differ from those in other enumerations.
    ''' </summary>
    Public Enum Contacts
        AddCaption = 415
        AP = 490
        AR = 489
        ChequeDisplayNameRequired = 4885
        ConfirmDelete = 419
        ConfirmMerge = 4892
        DuplicateGeneralDisplayName = 5032
        DuplicateName = 4883
        EditCaption = 407
        EditMessage = 410
        GeneralDisplayNameRequired = 4884
        GridHeaderAPBalance = 5012
        GridHeaderARBalance = 5011
        GridHeaderBalance = 400
        GridHeaderName = 399
        NameRequired = 4882
        SelectCaptionContacts = 4794
        SelectCaptionCustomers = 2041
        SelectCaptionPersonal = 403
        SelectCaptionSuppliers = 2042
    End Enum

    ''' <summary>
    ''' This enumeration has seventeen members. The BRc column headers take 794 to 798 and 800, and
    ''' the BD headers take 1427 to 1429.
    ''' </summary>
    Public Enum ManagementTools
        BDHdrDifference = 1429
        BDHdrTotalExpenses = 1428
        BDHdrTotalIncome = 1427
        BdSelect = 423
        BRcColHdrAmount = 798
        BRcColHdrClear = 794
        BRcColHdrDate = 795
        BRcColHdrDescription = 797
        BRcColHdrTranNo = 796
        BRcColHdrType = 800
        ErCashFlowDoesNotExist = 1622
        ErCsNoRow = 422
        ErNoStmtPrint = 467
        ErNotBalanced = 466
        ErNotReversible = 468
        ProdZeroUnits = 1404
        ProdZeroUnitslk = 5814
    End Enum

    ''' <summary>
    ''' This enumeration has five members, 4946, 4947 and 5064 to 5066.
    ''' </summary>
    Public Enum T1163T2042
        CodeMustBeUnique = 4946
        DescriptionRequired = 4947
        T1163UsedOnExpenseAccount = 5064
        T1163UsedOnIncomeAccount = 5065
        T1163WrongType = 5066
    End Enum

    ''' <summary>
    ''' This enumeration has four members. It shares names with RL1Info, but its values (3152 to
    ''' 3172) are its own.
    ''' </summary>
    Public Enum T4Info
        BusinessInfoRequired = 3169
        EmployeeInfoRequired = 3172
        InvalidSin = 3152
        NoEmployeesSelected = 3166
    End Enum

    ''' <summary>
    ''' This enumeration holds year-end messages with values from 730 to 3289. Members are sorted by
    ''' name, so values jump within each name group.
    ''' </summary>
    Public Enum YearEnd
        BankAccountsMessage = 1551
        BankRecReportConfirm = 2882
        BankRecWarning = 2881
        DatabaseConvertInYearEnd = 1748
        DateFixHeaderAmount = 1963
        DateFixHeaderDate = 1961
        DateFixHeaderDescription = 1962
        DateFixHeaderStatus = 1964
        DateFixHeaderType = 1970
        DateFixStatusStrCall = 1968
        DateFixStatusStrEdit = 1966
        ErInventoryNegative = 1950
        ErNewModeNotSelected = 2140
        ErUnknown = 923
        ErYeDbNameExists = 838
        ErYeGSTNonZero = 732
        erYeInvalidMrgFile = 1741
        ErYeMrgName = 1737
        ErYeMrgNameSameAsCur = 1735
        ErYeMustResolveFirst = 3289
        ErYeNewNameSameAsOld = 837
        ErYePartiallyPaidRecPayLessThanDollar = 2346
        ErYePaycheque = 734
        ErYePayroll = 735
        ErYePSTNonZero = 733
        ErYeSample = 730
        ''' <summary>
        ''' The LogMsg members lie within 898 to 922 but are not contiguous, and LogMsgDisCapAss1
        ''' (922) is higher than Ass2 (911).
        ''' </summary>
        LogMsgAccCloEnt = 902
        LogMsgAccCloEntComp = 907
        LogMsgAccPayTra = 905
        LogMsgAccRecTra = 906
        LogMsgAnnCapCos = 898
        LogMsgBudget = 908
        LogMsgCapAssMer = 901
        LogMsgCasFlo = 910
        LogMsgCredit = 900
        LogMsgDebit = 899
        LogMsgDisCapAss1 = 922
        LogMsgDisCapAss2 = 911
        LogMsgNewYeaDat = 912
        LogMsgOpeBalComp = 913
        LogMsgOutBankComp = 915
        LogMsgPayrollComp = 916
        LogMsgPrintComp = 917
        LogMsgProRec = 904
        LogMsgYearEndComp = 919
        LogOutstandingForBanks = 832
        LogYearEndFinalStart = 1626
        MergeCADeleteEditedChoice = 1757
        MergeCADeleteSoldChoice = 1835
        MergeCAEditDeletedChoice = 1746
        MergeCAEditEditedChoice = 1745
        MergeCAEditSoldSkip = 1750
        MergeCancelled = 1844
        ''' <summary>
        ''' The MergeCategory members mostly lie within 1779 to 1809, with Employee at 1821 and
        ''' Inventory at 2787. A category cannot be found by subtracting a base.
        ''' </summary>
        MergeCategory_Account = 1782
        MergeCategory_Benefit = 1788
        MergeCategory_Budget = 1806
        MergeCategory_BusinessInfo = 1780
        MergeCategory_CapitalAsset = 1779
        MergeCategory_CardFile = 1784
        MergeCategory_CashFlow = 1807
        MergeCategory_CCAScheduleSetup = 1785
        MergeCategory_ChequeInfo = 1800
        MergeCategory_ChequeQueue = 1804
        MergeCategory_DatabaseInfo = 1803
        MergeCategory_Deduction = 1789
        MergeCategory_Employee = 1821
        MergeCategory_Enterprise = 1781
        MergeCategory_FinancialRatio = 1808
        MergeCategory_Inventory = 2787
        MergeCategory_InvoiceInfo = 1801
        MergeCategory_Mandatory = 1783
        MergeCategory_Memorized = 1805
        MergeCategory_OptMandInventory = 1798
        MergeCategory_PastYearsBalance = 1797
        MergeCategory_PastYearsIncExp = 1796
        MergeCategory_PayableCharge = 1791
        MergeCategory_PayablePayment = 1792
        MergeCategory_PayCheque = 1790
        MergeCategory_PayrollInfo = 1786
        MergeCategory_Paytype = 1787
        MergeCategory_PersonalForecaster = 1809
        MergeCategory_Preference = 1799
        MergeCategory_ReceivableCharge = 1793
        MergeCategory_ReceivablePayment = 1794
        MergeCategory_StatementInfo = 1802
        MergeCategory_Transaction = 1795
        MergeCCSDeleteEditedSkip = 1828
        MergeCCSEditDeletedSkip = 1827
        MergeCCSEditEditedChoice = 1822
        MergeChangeAdd = 1811
        MergeChangeDelete = 1813
        MergeChangeEdit = 1812
        MergeChangeNone = 2790
        MergeChangeReverse = 1814
        MergeContinue = 1771
        MergeCreateMissingCapitalAsset = 1778
        MergeCreateMissingCapitalAssetFailed = 1764
        MergeCreateMissingCard = 1777
        MergeCreateMissingCardFailed = 1765
        MergeLogActionBalanceStr = 1833
        MergeLogActionFatalStr = 1831
        MergeLogActionMergeStr = 1832
        MergeLogActionReverseStr = 1925
        MergeLogActionSkipStr = 1834
        MergeLogBalanceOnlyStr = 1848
        MergeLogCommodityChange = 2786
        MergeLogReportDepreciation = 1837
        MergeLogReportInfo_Done = 1830
        MergeLogReportInfo_Todo = 1829
        MergeLogReportModeDone = 1773
        MergeLogReportModeTodo = 1772
        MergeNothingToDo = 1825
        MergeReversedAPWithPaymentFatal = 1751
        MergeReversedARWithPaymentFatal = 1752
        MergeReversedAuditNumber = 2159
        ReportTitleFinal = 1628
        ReportTitlePreMerge = 1951
        ''' <summary>
        ''' The Status members use 867 to 880 with gaps, plus StatusCancelled at 1747 and
        ''' StatusFinished at 1744.
        ''' </summary>
        StatusAP = 870
        StatusAR = 871
        StatusBalances = 872
        StatusBudget = 878
        StatusCancelled = 1747
        StatusDefault = 868
        StatusFinished = 1744
        StatusFiscal = 867
        StatusHistAP = 876
        StatusHistAR = 877
        StatusPayroll = 874
        StatusPrint = 880
        StatusRevCanada = 879
        StatusTransactions = 873
        TrDescCapAssDep = 921
        TrDescHistoricalBalance = 853
    End Enum

    ''' <summary>
    ''' This enumeration has seventeen members. Custom (4778) through lblTo (4793) fill every value
    ''' in that range, and RngAllFiscal is 5695.
    ''' </summary>
    Public Enum agxDateRange
        lblDateRange = 4791
        lblFrom = 4792
        lblTo = 4793
        RngAllFiscal = 5695
        ''' <summary>
        ''' Current fiscal quarter n is 4781 + n, so Q1 is 4782 and Q4 is 4785. Last fiscal quarter
        ''' n is 4786 + n. Nothing enforces this pattern if new members are added.
        ''' </summary>
        RngCurrentFiscalQ1 = 4782
        RngCurrentFiscalQ2 = 4783
        RngCurrentFiscalQ3 = 4784
        RngCurrentFiscalQ4 = 4785
        RngCurrentFiscalYear = 4781
        RngCurrentMonth = 4779
        RngCustom = 4778
        RngLastFiscalQ1 = 4787
        RngLastFiscalQ2 = 4788
        RngLastFiscalQ3 = 4789
        RngLastFiscalQ4 = 4790
        RngLastFiscalYear = 4786
        RngLastMonth = 4780
    End Enum

    ''' <summary>
    ''' This enumeration has three members: 5070, 5071 and 2910.
    ''' </summary>
    Public Enum agxFlexGrid
        ExcelExportName = 5070
        ExcelFailed = 5071
        lblFilter = 2910
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-five members. All of them lie within 4530 to 4571 except
    ''' lblDividerDateLabel (5699).
    ''' </summary>
    Public Enum frmAbout
        btnOK = 4570
        lblBuildCaption = 4533
        lblCPUCaption = 4565
        lblCurrentDataFileCaption = 4546
        lblDatabaseID = 4552
        lblDividerDateLabel = 5699
        lblFreeDiskSpace = 4560
        lblFreeMemoryCaption = 4567
        lblInstallDirCaption = 4551
        lblInstalledRAMCaption = 4558
        lblLastBackedUp = 4549
        lblLastBackedUpTo = 4545
        lblLatestPayrollCaption = 4536
        lblPayrollModuleCaption = 4537
        lblRepairedCaption = 4556
        lblSerialNumCaption = 4540
        lblStatusCaption = 4553
        lblSummary = 4571
        lblVersionCaption = 4534
        lblWindowsVerCaption = 4564
        tbpDataFile = 4542
        tbpSummary = 4568
        tbpSystem = 4557
        tbpVersion = 4531
        Title = 4530
    End Enum

    ''' <summary>
    ''' Most of this enumeration's values lie within 4011 to 4037, plus gridTitles (5072) and
    ''' lblEnterpiseSplitTitle (5074).
    ''' </summary>
    Public Enum frmAccountComparison
        btnClose = 4028
        btnEditMaps = 4015
        btnPreviewChart = 4031
        btnPrintReport = 4026
        btnSelectAll = 4023
        chk3D = 4034
        chkIncludeDetails = 4027
        chkLabels = 4032
        chkOutline = 4033
        chkUseEnterprises = 4019
        gridTitles = 5072
        grpAcctMethod = 4016
        grpType = 4011
        lblEnterpiseSplitTitle = 5074
        lblEnterprises = 4020
        lblHeight = 4036
        lblRotation = 4037
        lblSelectedEnterprises = 4021
        lblTilt = 4035
        optExpense = 4013
        optIncome = 4012
        optMap = 4014
        tabChartPreview = 4018
        tabSetup = 4017
        Title = 4029
    End Enum

    ''' <summary>
    ''' This enumeration has nineteen members within 4949 to 4968 and does not use 4950. It has no
    ''' Title member.
    ''' </summary>
    Public Enum frmAccountEdit
        btnCreate = 4949
        lblAccountClassLabel = 4959
        lblAccountDescriptionLabel = 4961
        lblAccountNumberLabel = 4951
        lblAccountTypeLabel = 4960
        lblAgriStabilityCommodityType = 4968
        lblAutomaticInventory = 4958
        lblBusinessPercent = 4953
        lblEnterprisesHeader = 4967
        lblEnterpriseTotal = 4962
        lblInventoryAccountLabel = 4957
        lblInventoryAdjustmentAccount = 4954
        lblNextChequeNumber = 4965
        lblPersonalAccount = 4966
        lblQuantityUnitLabel = 4952
        lblT1163CodeLabel = 4955
        lblT2042CodeLabel = 4956
        lblUseGST = 4963
        lblUserPST = 4964
    End Enum

    ''' <summary>
    ''' This enumeration has twelve members, filling 4100 to 4111. TitleEdit is the lowest value
    ''' (4100) and TitleAdd is 4110.
    ''' </summary>
    Public Enum frmAccountMapEdit
        btnAdd = 4107
        btnCancel = 4109
        btnColour = 4101
        btnDelete = 4106
        btnEdit = 4102
        btnMoveDown = 4103
        btnMoveUp = 4104
        btnSave = 4105
        colSection = 4111
        lblName = 4108
        TitleAdd = 4110
        TitleEdit = 4100
    End Enum

    ''' <summary>
    ''' This enumeration has fourteen members, filling 4038 to 4051. colBalance (4048) is declared
    ''' before colDescription (4047).
    ''' </summary>
    Public Enum frmAccountMapSetup
        btnAdd = 4038
        btnCancel = 4039
        btnClone = 4040
        btnDelete = 4041
        btnEdit = 4042
        btnSave = 4043
        btnUpdateSelected = 4044
        chkCash = 4045
        colAccount = 4046
        colBalance = 4048
        colDescription = 4047
        colSection = 4049
        lblName = 4050
        Title = 4051
    End Enum

    ''' <summary>
    ''' This enumeration has eight members: Title is 5501 and the rest take 5507 to 5513.
    ''' </summary>
    Public Enum frmAccountNumber
        grpNewAccount = 5508
        lblAccountClassLabel = 5509
        lblAccountDescriptionLabel = 5510
        lblAccountNumberLabel = 5511
        lblAccountTypeLabel = 5512
        lblInstructions = 5507
        lblNewAccountNumberLabel = 5513
        Title = 5501
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 5620.
    ''' </summary>
    Public Enum frmAccountantChangesImportedRptDlg
        lblSynchronizationReportID = 5620
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 5672.
    ''' </summary>
    Public Enum frmAccountantNotes
        Title = 5672
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members, filling 3894 to 3904. It includes optAllCustomers, a
    ''' name it shares with the receivables dialog.
    ''' </summary>
    Public Enum frmAccountsPayableRptDlg
        chkAccountsWithZeroBalances = 3901
        grpDate = 3898
        grpSupplier = 3897
        grpType = 3904
        lblAsAtDate = 3900
        optAged = 3894
        optAllCustomers = 3895
        optDetailed = 3899
        optReconciliation = 3896
        optSingleSupplier = 3902
        optSummary = 3903
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members, filling 3883 to 3893. Its member names match the
    ''' payables dialog, but no offset links them: optAged is 3886 here and 3894 there (+8), and
    ''' optSummary is 3884 here and 3903 there (+19).
    ''' </summary>
    Public Enum frmAccountsReceivableRptDlg
        chkAccountsWithZeroBalances = 3893
        grpCustomer = 3890
        grpDate = 3888
        grpType = 3883
        lblAsAtDate = 3889
        optAged = 3886
        optAllCustomers = 3892
        optDetailed = 3885
        optReconciliation = 3887
        optSingleCustomer = 3891
        optSummary = 3884
    End Enum

    ''' <summary>
    ''' This enumeration has five members within 5217 to 5222 and does not use 5218.
    ''' </summary>
    Public Enum frmAgriStabilityCommodityEdit
        AddCaption = 5217
        EditCaption = 5219
        lblCode = 5221
        lblCommodityType = 5220
        lblDescription = 5222
    End Enum

    ''' <summary>
    ''' This enumeration has nine members, filling 5224 to 5232.
    ''' </summary>
    Public Enum frmAgriStabilityCommodityList
        btnAdd = 5224
        btnDelete = 5225
        btnEdit = 5226
        btnSelect = 5227
        ConfirmDelete = 5228
        flxColCode = 5229
        flxColDescription = 5230
        PickFromList = 5231
        Title = 5232
    End Enum

    ''' <summary>
    ''' This enumeration has five members: 5233 to 5236, plus lblProvince at 5458.
    ''' </summary>
    Public Enum frmAgriStabilityCommodityPicker
        flxColCode = 5233
        flxColDescription = 5234
        lblHeader = 5235
        lblProvince = 5458
        Title = 5236
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members within 4222 to 4233 and does not use 4229.
    ''' </summary>
    Public Enum frmAssetDepreciation
        btnClose = 4227
        btnGo = 4225
        btnPrintReport = 4226
        btnSelectAsset = 4230
        grpAsset = 4228
        grpDepreciation = 4224
        lblInitialYear = 4223
        optAll = 4233
        optByClass = 4232
        optIndividual = 4231
        Title = 4222
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-five members within 4052 to 4077. The value 4071 is the only one
    ''' in that range it does not use.
    ''' </summary>
    Public Enum frmBankReconcilliation
        btnAll = 4056
        btnCloseForNow = 4059
        btnDone = 4058
        btnGeneralJournal = 4065
        btnImportStatement = 4053
        btnPrintReport = 4060
        btnSelectAll = 4055
        btnTransaction = 4066
        cflxMainAmount = 4077
        cflxMainDate = 4073
        cflxMainDescription = 4076
        cflxMainNumber = 4072
        cflxMainReference = 4074
        cflxMainType = 4075
        lblAccount = 4069
        lblAnalystAccountBalance = 4064
        lblBankStatementBalance = 4067
        lblBankStatementDate = 4068
        lblDifference = 4070
        lblOutstandingDeposits = 4063
        lblOutstandingWithdrawals = 4062
        lblReconciledBalance = 4061
        lblReconciledBalance2 = 4054
        lblTransactionsHdr = 4057
        Title = 4052
    End Enum

    ''' <summary>
    ''' This enumeration has values mostly between 2665 and 3418, plus the production-period labels
    ''' 5820 and 5821. The ASP, COP, EM, FR and PUC suffixes group members by name only.
    ''' </summary>
    Public Enum frmBenchmarking
        btnCriteriaHide = 2666
        btnCriteriaShow = 2665
        btnGenerate = 2670
        chkShowChartEM = 3418
        chkShowFiveYearASP = 2776
        chkShowFiveYearCOP = 3215
        chkShowFiveYearEM = 2777
        chkShowFiveYearFR = 2775
        chkShowFiveYearPUC = 2673
        chkShowZeroBalancesASP = 2674
        chtResultsCOP = 3238
        chtResultsEM = 2888
        lblAccountMethodEM = 2891
        lblAccountMethodPUC = 2676
        lblAccountsASP = 2677
        lblAccountsFR = 2678
        lblAccountsMethodFR = 2679
        lblAccountsPUC = 2680
        lblAsAtDateFR = 2683
        lblCommodityCOP = 3210
        lblDateRengeASP = 2692
        lblEnterprisesEM = 2701
        lblExpensesCOP = 3212
        lblExpensesEM = 2684
        lblFromASP = 2769
        lblMenuASP = 2714
        lblMenuCOP = 3216
        lblMenuEM = 2715
        lblMenuFR = 2716
        lblMenuPUC = 2717
        lblOptionsASP = 2771
        lblOptionsEM = 2774
        lblOptionsFR = 2772
        lblOptionsPUC = 2773
        lblProductionPeriodCOP = 5820
        lblProductionPeriodPUC = 5821
        lblProductionUnitsPUC = 2720
        lblQuantityCOP = 3241
        lblToASP = 2770
        lblTypeOfReportPUC = 2731
        lblValuesFR = 2732
        lnkCashEquivalentsFR = 2733
        lnkCommoditiesCOP = 3211
        lnkCurrentAssetsFR = 2734
        lnkCurrentLiabilitiesFR = 2735
        lnkDateRangeASP = 2736
        lnkEnterprisesEM = 2737
        lnkEnterprisesPUC = 2738
        lnkExpenseAccountsPUC = 2739
        lnkExpensesCOP = 3213
        lnkExpensesEM = 2675
        lnkIncomeAccountsASP = 2750
        lnkIncomeAccountsPUC = 2751
        lnkTransactionsCOP = 3242
        optBookValueFR = 2752
        optFairMarketValueFR = 2753
        optMethodAccrualEM = 2892
        optMethodAccrualFR = 2754
        optMethodAccrualPUC = 2755
        optMethodCashEM = 2893
        optMethodCashFR = 2756
        optMethodCashPUC = 2757
        optTypeAccountPUC = 2758
        optTypeEnterprisePUC = 2760
        optTypeSummaryPUC = 2762
        Title = 2667
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 3302 and 3303.
    ''' </summary>
    Public Enum frmBenchmarkingExpense
        grdAccount = 3302
        grdCategory = 3303
    End Enum

    ''' <summary>
    ''' This enumeration has five members within 3857 to 3862 and does not use 3859.
    ''' </summary>
    Public Enum frmBenchmarkingExport
        btnBrowse = 3858
        btnExport = 3862
        lblBusinessTypesHeader = 3861
        lblChooseExportDestination = 3860
        Title = 3857
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 2355. The other picker titles are 2361 (deduction) and
    ''' 2367 (pay type), so they step by 6.
    ''' </summary>
    Public Enum frmBenefitPicker
        Title = 2355
    End Enum

    ''' <summary>
    ''' This enumeration has seven members: 4291, 4295 to 4299, and 4302. frmCashFlowClear uses the
    ''' same member names with different values.
    ''' </summary>
    Public Enum frmBudgetClear
        btnApply = 4299
        btnCancel = 4302
        lblDescription = 4298
        rdbCol = 4296
        rdbRow = 4297
        rdbSheet = 4295
        Title = 4291
    End Enum

    ''' <summary>
    ''' This enumeration has fourteen members within 4271 to 4289, plus the two Previous options at
    ''' 5643 and 5644.
    ''' </summary>
    Public Enum frmBudgetFill
        btnApply = 4289
        btnCancel = 4288
        lblDescription = 4287
        lblPercent = 4273
        lblRow2 = 4281
        lblRow3 = 4286
        rdbActualPrevious = 5644
        rdbCol1 = 4274
        rdbPrevious = 5643
        rdbRow1 = 4285
        rdbRow2 = 4283
        rdbRow3 = 4279
        rdbRow4 = 4277
        Title = 4271
    End Enum

    ''' <summary>
    ''' This enumeration has eight members: 4263 to 4270 without 4267, plus chkShowPersonal at 5805.
    ''' </summary>
    Public Enum frmBudgetSelect
        btnApply = 4264
        btnAutoFill = 4270
        btnCancel = 4265
        btnClear = 4269
        btnPrint = 4268
        btnSave = 4266
        chkShowPersonal = 5805
        Title = 4263
    End Enum

    ''' <summary>
    ''' This enumeration has three members: 4971, 4976 and 4978.
    ''' </summary>
    Public Enum frmBusinessInformation
        lblCompanyName = 4971
        lblFirstName = 4976
        lblLastName = 4978
    End Enum

    ''' <summary>
    ''' This enumeration has five members within 5881 to 5895.
    ''' </summary>
    Public Enum frmCAISExport
        btnExport = 5881
        ErrorAllTheDataDidNotFit = 5895
        grpAccountingMethod = 5882
        lblExportFileNameLabel = 5886
        Title = 5889
    End Enum

    ''' <summary>
    ''' This enumeration has four members, filling 5196 to 5199.
    ''' </summary>
    Public Enum frmCRAInformationSetup
        ColumnHeaderFiscalYear = 5197
        ColumnHeaderMandatory = 5199
        ColumnHeaderOptional = 5198
        Title = 5196
    End Enum

    ''' <summary>
    ''' This enumeration has ten members: 2168 to 2170 and 2173 to 2178, plus btnExport at 5875.
    ''' </summary>
    Public Enum frmCais
        btnExport = 5875
        btnGenerateReport = 2169
        btnResale = 2170
        mtabpCaisCrop = 2174
        mtabpCaisInputs = 2175
        mtabpCaisLive = 2173
        mtabpCaisPay = 2177
        mtabpCaisPerish = 2178
        mtabpCaisRec = 2176
        Title = 2168
    End Enum

    ''' <summary>
    ''' This enumeration has sixteen members within 2180 to 2196. The value 2183 is the only one in
    ''' that range it does not use.
    ''' </summary>
    Public Enum frmCaisCrop
        btnUnsalvageable = 2182
        iAcres = 2187
        iChangeQuantity = 2196
        iCode = 2184
        iCropGrade = 2185
        iEnding = 2195
        iFeed = 2193
        iLandlord = 2190
        iProduced = 2189
        iPurchased = 2191
        iSeed = 2194
        iSold = 2192
        iStarting = 2188
        iUnits = 2186
        lblHeader = 2180
        lblUnharvestedLabel = 2181
    End Enum

    ''' <summary>
    ''' This enumeration has five members: 2199, 2201 and 2205 to 2207.
    ''' </summary>
    Public Enum frmCaisCropUnsal
        btnDelete = 2201
        iAcres = 2207
        iCode = 2205
        iCommodity = 2206
        Title = 2199
    End Enum

    ''' <summary>
    ''' This enumeration has five members, filling 2208 to 2212.
    ''' </summary>
    Public Enum frmCaisCropUnsalEdit
        lblAccount = 2209
        lblAcres = 2211
        lblCommodity = 2212
        lblGrade = 2210
        Title = 2208
    End Enum

    ''' <summary>
    ''' This enumeration has ten members, filling 2215 to 2224.
    ''' </summary>
    Public Enum frmCaisInputs
        iCode = 2216
        iDescription = 2217
        iEndQuantity = 2223
        iEndValue = 2222
        iPurchase = 2220
        iSoldUsed = 2221
        iStartValue = 2219
        iUnits = 2218
        iValueChange = 2224
        lblHeader = 2215
    End Enum

    ''' <summary>
    ''' This enumeration has twelve members, filling 2225 to 2236.
    ''' </summary>
    Public Enum frmCaisLive
        iBirths = 2229
        iChangeQuantity = 2236
        iCode = 2226
        iDeaths = 2232
        iDescription = 2227
        iEndingHead = 2235
        iPurchases = 2230
        iSalesHead = 2231
        iStartingHead = 2228
        iTransfersIn = 2233
        iTransfersOut = 2234
        lblHeader = 2225
    End Enum

    ''' <summary>
    ''' This enumeration has seven members, filling 2239 to 2245.
    ''' </summary>
    Public Enum frmCaisPay
        iChangeValue = 2245
        iCode = 2240
        iDescription = 2242
        iEnd = 2244
        iStart = 2243
        iVendor = 2241
        lblHeader = 2239
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members: 2246 to 2255 and 2257.
    ''' </summary>
    Public Enum frmCaisPerish
        btnDumped = 2248
        btnRemaining = 2247
        iCropYear = 2251
        iDate = 2252
        iDescription = 2249
        iPaymentDate = 2257
        iPurchaser = 2253
        iQuantity = 2254
        iSaleAmount = 2255
        iUnits = 2250
        lblHeader = 2246
    End Enum

    ''' <summary>
    ''' This enumeration has six members, filling 2258 to 2263.
    ''' </summary>
    Public Enum frmCaisPerishDumped
        btnClose = 2259
        iDateDumped = 2263
        iDescription = 2260
        iQuantity = 2262
        iUnits = 2261
        Title = 2258
    End Enum

    ''' <summary>
    ''' This enumeration has five members, filling 2264 to 2268.
    ''' </summary>
    Public Enum frmCaisPerishRemaining
        btnClose = 2265
        iDescription = 2266
        iQuantity = 2268
        iUnits = 2267
        Title = 2264
    End Enum

    ''' <summary>
    ''' This enumeration has nine members, filling 2269 to 2277.
    ''' </summary>
    Public Enum frmCaisRec
        iChangeValue = 2277
        iCode = 2270
        iDescription = 2272
        iEnd = 2276
        iQuantity = 2274
        iStart = 2275
        iUnits = 2273
        iVendor = 2271
        lblHeader = 2269
    End Enum

    ''' <summary>
    ''' This enumeration has four members: Title is 2278 and the items take 2281 to 2283.
    ''' </summary>
    Public Enum frmCaisResale
        iAcctNoText = 2281
        iDescription = 2282
        iResale = 2283
        Title = 2278
    End Enum

    ''' <summary>
    ''' This enumeration has four members, filling 3448 to 3451.
    ''' </summary>
    Public Enum frmCaisSelect
        btnCancel = 3451
        btnImport = 3449
        btnSelect = 3450
        Title = 3448
    End Enum

    ''' <summary>
    ''' The label members lie within 5396 to 5421. The four column headers take 5436 to 5439, and
    ''' lblTag is 5480.
    ''' </summary>
    Public Enum frmCapitalAssetEdit
        ColumnHeaderAmount = 5439
        ColumnHeaderAuditNumber = 5436
        ColumnHeaderTransactionDate = 5437
        ColumnHeaderTransactionDetailType = 5438
        lblAdjustedCost = 5402
        lblAdjustedCostTrans = 5418
        lblAssetLife = 5412
        lblBusinessAdjCostLabel = 5406
        lblBusinessPercent = 5399
        lblCapitalGainLabel = 5410
        lblCCAClassAndDescription = 5405
        lblDepreciationRate = 5414
        lblDisposalAmountLabel = 5408
        lblDisposalDateLabel = 5407
        lblDisposalGSTLabel = 5409
        lblDisposalPSTLabel = 5411
        lblGSTPaid = 5403
        lblGSTPaidTrans = 5419
        lblNetBookValue = 5415
        lblOriginalCost = 5401
        lblOriginalCostTrans = 5420
        lblPersonalAdjCostLabel = 5396
        lblPersonalPortionAcctLabel = 5400
        lblPSTPaid = 5404
        lblPSTPaidTrans = 5421
        lblPurchaseDate = 5398
        lblSalvageValue = 5413
        lblSerialNumber = 5397
        lblTag = 5480
        TitleAdd = 5416
        TitleEdit = 5417
    End Enum

    ''' <summary>
    ''' This enumeration has twelve members in three runs: 5379 to 5382, 5387 to 5390, and 5447 to
    ''' 5450.
    ''' </summary>
    Public Enum frmCapitalAssetSetup
        btnSplit = 5382
        ColumnHeaderClassNumber = 5388
        ColumnHeaderDescription = 5389
        ColumnHeaderPurchaseDate = 5387
        ColumnHeaderTag = 5390
        FilterInPossession = 5447
        FilterNotInPossession = 5448
        GroupByClass = 5449
        GroupByTag = 5450
        lblFilter = 5380
        lblGroupBy = 5381
        Title = 5379
    End Enum

    ''' <summary>
    ''' This enumeration has seventeen members, filling 5462 to 5478.
    ''' </summary>
    Public Enum frmCapitalAssetSplit
        lblAdjustedCostLabel = 5474
        lblAssetLifeLabel = 5475
        lblAssetNew = 5464
        lblAssetOriginal = 5465
        lblBusinessPercentLabel = 5469
        lblDepreciationRateLabel = 5477
        lblDescriptionLabel = 5466
        lblGSTPaidLabel = 5472
        lblNetBookValueLabel = 5478
        lblOriginalCostLabel = 5471
        lblPersonalDrawingsAccountLabel = 5470
        lblPSTPaidLabel = 5473
        lblPurchaseDateLabel = 5468
        lblSalvageValueLabel = 5476
        lblSerialNumberLabel = 5467
        lblTagLabel = 5463
        Title = 5462
    End Enum

    ''' <summary>
    ''' This enumeration has nine members, filling 5335 to 5343.
    ''' </summary>
    Public Enum frmCapitalCostAllowanceEdit
        grpYearDetails = 5343
        lblAccumDepAccountLabel = 5339
        lblBeginningBalanceLabel = 5335
        lblBookValueAccountLabel = 5338
        lblClassNumberLabel = 5340
        lblMaxCCARateLabel = 5336
        lblUserCCARateLabel = 5337
        TitleAdd = 5341
        TitleEdit = 5342
    End Enum

    ''' <summary>
    ''' This enumeration has ten members: 5344 to 5352 plus lblInfo2 at 5840. Shared names with the
    ''' previous form are not a fixed offset apart: grpYearDetails is +7 and lblAccumDepAccountLabel
    ''' is +9.
    ''' </summary>
    Public Enum frmCapitalCostAllowanceEdit101
        grpYearDetails = 5350
        lblAccumDepAccountLabel = 5348
        lblBeginningBalanceLabel = 5349
        lblBookValueAccountLabel = 5347
        lblInfo = 5351
        lblInfo2 = 5840
        lblMaxCCARateLabel = 5345
        lblPurchaseAmountLabel = 5352
        lblUserCCARateLabel = 5346
        Title = 5344
    End Enum

    ''' <summary>
    ''' This enumeration has fifteen members within 5353 to 5370, plus the two 101 rate headers at
    ''' 5826 and 5827.
    ''' </summary>
    Public Enum frmCapitalCostAllowanceSetup
        ColumnHeaderAccumDepAccount = 5364
        ColumnHeaderAssetDescription = 5358
        ColumnHeaderBegBal = 5365
        ColumnHeaderBookValueAccount = 5366
        ColumnHeaderClassNo = 5367
        ColumnHeaderMaxRate = 5368
        ColumnHeaderMaxRate101 = 5826
        ColumnHeaderPurchaseAmount = 5359
        ColumnHeaderUserRate = 5369
        ColumnHeaderUserRate101 = 5827
        ConfirmDelete = 5370
        lblFiscalYear = 5356
        tbp101 = 5355
        tbpMain = 5354
        Title = 5353
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 3138 and 3139.
    ''' </summary>
    Public Enum frmCardLabelSetup
        lblChoosePosition = 3139
        Title = 3138
    End Enum

    ''' <summary>
    ''' This enumeration has ten members: Title is 4506 and the rest lie within 4510 to 4521.
    ''' </summary>
    Public Enum frmCaseWareExport
        btnDone = 4511
        btnExport = 4510
        grpAccountingMethod = 4514
        grpEnterprise = 4513
        grpExportType = 4517
        lblDbToExportLabel = 4521
        lblExportFileNameLabel = 4520
        optBalancesOnly = 4519
        optBalancesTransactions = 4518
        Title = 4506
    End Enum

    ''' <summary>
    ''' This enumeration has seven members within 4381 to 4388 and does not use 4384.
    ''' </summary>
    Public Enum frmCashFlowClear
        btnCancel = 4383
        btnClear = 4382
        lblDescription = 4388
        rdbCol = 4386
        rdbRow = 4387
        rdbSheet = 4385
        Title = 4381
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-eight members within 4331 to 4373, plus rdbSheet4 at 5487.
    ''' </summary>
    Public Enum frmCashFlowFill
        btnColumnApply = 4354
        btnColumnCancel = 4353
        btnRowApply = 4333
        btnRowCancel = 4351
        btnSheetApply = 4373
        btnSheetCancel = 4364
        lblAllDescription = 4365
        lblColumnDescription = 4362
        lblRow2 = 4345
        lblRow3 = 4341
        lblRowDescription = 4350
        rdbCol1 = 4361
        rdbCol2 = 4359
        rdbCol3 = 4357
        rdbRow1 = 4349
        rdbRow2 = 4347
        rdbRow3 = 4343
        rdbRow4 = 4340
        rdbRow5 = 4338
        rdbRow6 = 4336
        rdbSheet1 = 4372
        rdbSheet2 = 4370
        rdbSheet3 = 4368
        rdbSheet4 = 5487
        tbpColumn = 4352
        tbpRow = 4332
        tbpSheet = 4363
        Title = 4331
    End Enum

    ''' <summary>
    ''' This enumeration has fourteen members: 4318 to 4330 with gaps, and the Fw members at 4728 to
    ''' 4732.
    ''' </summary>
    Public Enum frmCashFlowSelect
        btnApply = 4319
        btnAutoFill = 4328
        btnCancel = 4321
        btnClear = 4327
        btnModeActual = 4329
        btnModeProjected = 4330
        btnPrint = 4326
        btnSave = 4322
        btnSetup = 4325
        FwLastYear = 4730
        FwSelectActual = 4731
        FwSelectProjected = 4732
        FwSummary = 4728
        Title = 4318
    End Enum

    ''' <summary>
    ''' This enumeration has thirty-two members. They fill 4444 to 4474 in declaration order, except
    ''' btnClearSections, which is 5499.
    ''' </summary>
    Public Enum frmCashFlowSetup
        btnCancel = 4444
        btnClearSections = 5499
        btnResetDefaults = 4445
        btnSave = 4446
        chkCapitalAssetPurchases = 4447
        chkCapitalAssetSales = 4448
        chkCashOnHand = 4449
        chkDebtLiabilityDecreases = 4450
        chkDebtLiabilityIncreases = 4451
        chkEquityInflows = 4452
        chkEquityOutflows = 4453
        chkExpenses = 4454
        chkGeneralAssetPurchases = 4455
        chkGeneralAssetSales = 4456
        chkIncome = 4457
        chkInventory = 4458
        chkLoanAdditions = 4459
        chkLoanPayments = 4460
        chkPersonalAdvances = 4461
        chkPersonalDrawings = 4462
        grpInventoryRows = 4463
        grpLastYearColumn = 4464
        lblAcctMappingDescription = 4465
        lblInventoryRows = 4466
        lblLastYearColumn = 4467
        rdbHideInventory = 4468
        rdbHideLastYear = 4469
        rdbShowInventory = 4470
        rdbShowLastYear = 4471
        tbpAcctMappings = 4472
        tbpView = 4473
        Title = 4474
    End Enum

    ''' <summary>
    ''' This enumeration has six members: TitleEdit is 5553, the labels take 5585 to 5588, and
    ''' TitleAdd is 5645.
    ''' </summary>
    Public Enum frmChequeEditAdvance
        lblAccruedAdvancesLabel = 5588
        lblAdvancePayLabel = 5587
        lblChequeDateLabel = 5586
        lblChequeNumberLabel = 5585
        TitleAdd = 5645
        TitleEdit = 5553
    End Enum

    ''' <summary>
    ''' This enumeration has nineteen members. The run 5572 to 5584 is complete, the column headers
    ''' take 5659 to 5662, TitleEdit is 5552 and TitleAdd is 5691.
    ''' </summary>
    Public Enum frmChequeEditPayroll
        btnRecap = 5583
        ColumnHeaderAmount = 5659
        ColumnHeaderQuantity = 5661
        ColumnHeaderRate = 5662
        ColumnHeaderYTD = 5660
        grpAdvanceRepayment = 5580
        grpVacationPaid = 5575
        grpVacationRetained = 5577
        lblAdvAccruedLabel = 5581
        lblAdvRepLabel = 5582
        lblChequeDateLabel = 5573
        lblNetAmountLabel = 5574
        lblReferenceLabel = 5572
        lblVacAccruedLabel = 5579
        lblVacPaidLabel = 5576
        lblVacRetAmtLabel = 5578
        Sections = 5584
        TitleAdd = 5691
        TitleEdit = 5552
    End Enum

    ''' <summary>
    ''' This enumeration has nine members: 5589 to 5594, DeductionstHeader at 3189, and the titles
    ''' at 5554 and 5692. The three cheque forms take their TitleEdit values from 5552 to 5554.
    ''' </summary>
    Public Enum frmChequeEditVacation
        btnRecap = 5594
        DeductionstHeader = 3189
        lblAccruedVacationLabel = 5591
        lblChequeDateLabel = 5590
        lblChequeNumberLabel = 5589
        lblNetAmountLabel = 5593
        lblVacationPaidLabel = 5592
        TitleAdd = 5692
        TitleEdit = 5554
    End Enum

    ''' <summary>
    ''' This enumeration has eighteen members within 3217 to 3292, plus the two fiscal-year labels
    ''' at 5422 and 5423.
    ''' </summary>
    Public Enum frmCommodityDetailEdit
        btnSplit = 3233
        btnUpdateSelected = 3234
        btnView = 3232
        chkShowTransactionsCommodities = 3292
        flxCommodities = 3217
        flxExpense = 3218
        flxProduction = 3220
        grpCommodities = 3228
        lblCropYear = 3225
        lblCurrentFiscalYearLabelExpense = 5422
        lblCurrentFiscalYearLabelProduction = 5423
        lblToAllocate = 3230
        lblTotal = 3229
        lblType = 3231
        lnkCommodities = 3290
        tbpExpense = 3226
        tbpProduction = 3227
        Text = 3235
    End Enum

    ''' <summary>
    ''' This enumeration has five members. TitleAdd (3295) is far from TitleEdit (3197).
    ''' </summary>
    Public Enum frmCommodityEdit
        chkEnabled = 3200
        lblDescription = 3198
        lblQuantityLabel = 3199
        TitleAdd = 3295
        TitleEdit = 3197
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 3205 and 3206.
    ''' </summary>
    Public Enum frmCommodityList
        flxMain = 3205
        Title = 3206
    End Enum

    ''' <summary>
    ''' This enumeration has three members, 3201, 3202 and 3204.
    ''' </summary>
    Public Enum frmCommodityPicker
        flxMain = 3204
        lblCommodityHeader = 3201
        Title = 3202
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-one members, all within 4178 to 4219.
    ''' </summary>
    Public Enum frmCompetitorWizard
        btnBack = 4178
        btnCustomerGridSelectAll = 4199
        btnEmployeeGridSelectAll = 4208
        btnFinish = 4180
        btnNext = 4179
        btnSupplierGridSelectAll = 4203
        chkCustomers = 4195
        chkEmployees = 4193
        chkSuppliers = 4194
        lblAgExpert = 4219
        lblContactsGridHeader = 4201
        lblDefaultPayType = 4213
        lblDuplicateContacts = 4206
        lblEmployeeGridHeader = 4211
        lblFinishTitle = 4218
        lblStepContacts = 4186
        lblStepEmployees = 4184
        lblStepEmployeeSettings = 4182
        lblStepFinish = 4183
        lblStepItems = 4187
        lblVacExpAcctName = 4216
    End Enum

    ''' <summary>
    ''' This enumeration has four members: 2135, 2136, 2141 and 2143.
    ''' </summary>
    Public Enum frmCompetitorWizardQuickbooks
        lblItemsTitle = 2143
        OpenDialogFilter = 2135
        OpenDialogTitle = 2136
        Title = 2141
    End Enum

    ''' <summary>
    ''' This enumeration has thirty-one members in the runs 2003 to 2024 and 2085 to 2089, plus 2121
    ''' to 2126 and Title at 2142. The Quickbooks Title is 2141.
    ''' </summary>
    Public Enum frmCompetitorWizardSimply
        CustomerEndMessage = 2022
        CustomerGridHeader = 2016
        DefaultFileTextCustomers = 2010
        DefaultFileTextEmployees = 2012
        DefaultFileTextVendors = 2011
        EmployeeEndMessage = 2024
        EmployeeGridHeader = 2018
        ErBadCustomerfile = 2003
        ErBadEmployeefile = 2021
        ErBadsupplierfile = 2020
        ErNoCustomers = 2005
        ErNoEmployees = 2013
        ErNoPayTypes = 2015
        ErNosuppliers = 2007
        ErNotCustomerFile = 2004
        ErNotEmployeesFile = 2014
        ErNotSupplierFile = 2006
        lblContactsTitle = 2086
        lblEmployeeSettingsTitle = 2122
        lblEmployeeSettingsTitleVacation = 2121
        lblEmployeesTitle = 2088
        lblFinishTitle = 2089
        lblItemsTitle = 2085
        lblSuppliersTitle = 2087
        OpenDialogFilter = 2008
        OpenDialogTitle = 2009
        PossibleDuplicate = 2126
        StatusString = 2019
        SupplierEndMessage = 2023
        SupplierGridHeader = 2017
        Title = 2142
    End Enum

    ''' <summary>
    ''' This enumeration has values mostly within 4795 to 4831, with the receivable and payable
    ''' labels at 4880 and 4881.
    ''' </summary>
    Public Enum frmContactEdit
        AddCaption = 4821
        btnCancel = 4809
        btnSave = 4810
        chkIsCustomer = 4815
        chkIsPersonal = 4817
        chkIsSupplier = 4816
        EditCaption = 4825
        grpActivity = 4819
        grpLists = 4818
        grpNameAddress = 4831
        grpNotes = 4820
        lblAccountsPayable = 4881
        lblAccountsReceivable = 4880
        lblAddress1 = 4796
        lblAddress2 = 4797
        lblBalanceLabel = 4829
        lblCellNumber = 4813
        lblChequeDisplayName = 4828
        lblCity = 4798
        lblCompanyName = 4803
        lblContactName = 4804
        lblCreditLimit = 4806
        lblEMail = 4812
        lblFaxNumber = 4802
        lblFirstName = 4811
        lblGeneralDisplayName = 4827
        lblLastName = 4795
        lblLastPayment = 4807
        lblLastReceivablesStatementDate = 4808
        lblPhoneNumber = 4801
        lblPostalCode = 4800
        lblProvince = 4799
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-two members from several ranges: 3124 to 3137, 3499 and 3500,
    ''' 3882, 4755 to 4762, 5048, and 5304 and 5305.
    ''' </summary>
    Public Enum frmContactLabelRptDlg
        btnAll = 3882
        btnStartingLabelPosition = 3124
        chkCustomer = 4759
        chkPersonal = 4761
        chkSupplier = 4760
        grdContacts = 5304
        grdName = 5305
        grpLabelFormat = 3135
        grpType = 4762
        lblCurrentLabelPosition = 3125
        lblFilter = 5048
        lblNumberLabelsCust = 3128
        lblNumberLabelsPers = 3131
        lblNumberLabelsSupp = 3130
        optAvery8160 = 3137
        optAvery8161 = 3499
        optAvery8162 = 3500
        optListing = 4755
        TitleCust = 3127
        TitlePers = 3132
        TitleSupp = 3129
    End Enum

    ''' <summary>
    ''' This enumeration has six members, filling 4886 to 4891.
    ''' </summary>
    Public Enum frmContactMerge
        btnCancel = 4890
        btnOK = 4889
        lblInstructions = 4887
        lblMergeFrom = 4888
        lblMergeTo = 4891
        Title = 4886
    End Enum

    ''' <summary>
    ''' This enumeration has ten members: 5111 to 5116 and 5121 to 5124. The values 5119 and 5120
    ''' between them belong to frmMainMenu.mnuFiConvert and frmStartup.btnConvert.
    ''' </summary>
    Public Enum frmConvert
        btnConvert = 5116
        btnNew = 5115
        btnOld = 5114
        dlgOpenFilter = 5123
        dlgOpenTitle = 5121
        dlgSaveFilter = 5122
        dlgSaveTitle = 5124
        lblNew = 5113
        lblOld = 5112
        Title = 5111
    End Enum

    ''' <summary>
    ''' This enumeration has thirteen members within 5606 to 5636.
    ''' </summary>
    Public Enum frmCreateAccountantsCopy
        btnCancel = 5610
        btnOK = 5631
        btnSave = 5609
        lblAfterDetails = 5635
        lblAfterHeader = 5633
        lblBeforeDetails = 5634
        lblBeforeHeader = 5632
        lblCompleteMessage = 5630
        lblDescription = 5606
        lblDividerDate = 5607
        lblHelp = 5636
        lblPath = 5623
        Title = 5608
    End Enum

    ''' <summary>
    ''' This enumeration has seven members: 3385 to 3390 plus lblFiscalYearEndLabel at 5311.
    ''' </summary>
    Public Enum frmDashboard
        lblFiscalYearEndLabel = 5311
        lblLastGSTDateLabel = 3385
        lblLastGSTDateLabelQuebec = 3389
        lblLastPSTDateLabel = 3386
        lnkGST = 3387
        lnkGSTQuebec = 3390
        lnkPST = 3388
    End Enum

    ''' <summary>
    ''' This enumeration has seven members, filling 5538 to 5544.
    ''' </summary>
    Public Enum frmDatabaseRebuild
        btnCancel = 5538
        btnRebuild = 5539
        btnSourceBrowse = 5540
        lblCompactMessage = 5541
        lblRebuildDescription = 5542
        lblSourceCaption = 5543
        Title = 5544
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 4524.
    ''' </summary>
    Public Enum frmDateSelectRange
        Title = 4524
    End Enum

    ''' <summary>
    ''' This enumeration has nine members: Title at 3455 and 3457 to 3464. The value 3456 belongs to
    ''' rptEarningsDeductionsSummary.
    ''' </summary>
    Public Enum frmDbBackupFile
        btnBackUp = 3464
        btnBackUpDisc = 3463
        btnBrowse = 3462
        grpCurrent = 3460
        grpLastBackup = 3457
        lblBackupDestination = 3461
        lblLastBackupDateLabel = 3458
        lblLastBackupLocLabel = 3459
        Title = 3455
    End Enum

    ''' <summary>
    ''' This enumeration has thirteen members: 3465 to 3475 in full, plus 3496 and 3498.
    ''' </summary>
    Public Enum frmDbRestoreFile
        btnBrowse = 3474
        btnRestore = 3475
        btnScan = 3467
        btnStop = 3496
        chkScanForOldBackups = 3498
        lblChooseDestinationFile = 3473
        lblChooseSourceFile = 3468
        lblChooseSourceFolder = 3466
        lblFileCreatedLabel = 3472
        lblFileSizeLabel = 3469
        lblFileVersionLabel = 3471
        lblFileYearEndStatusLabel = 3470
        Title = 3465
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 2361.
    ''' </summary>
    Public Enum frmDeductionPicker
        Title = 2361
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 4525 to 4529 and lblSelectYear at 5424.
    ''' </summary>
    Public Enum frmDrillExport
        btnCancel = 4527
        btnExport = 4528
        lblDestFolder = 4526
        lblFileHeader = 4529
        lblSelectYear = 5424
        Title = 4525
    End Enum

    ''' <summary>
    ''' This enumeration has three members: 5307, 3495 and 5308.
    ''' </summary>
    Public Enum frmEmployeeEdit
        lblRevenueCanada = 5307
        lblWCBRate = 3495
        RevCanHyperLink = 5308
    End Enum

    ''' <summary>
    ''' This enumeration has three members, filling 2352 to 2354, and the picker titles that follow
    ''' start at 2355.
    ''' </summary>
    Public Enum frmEmployeeProfileEdit
        flxBenefits = 2354
        flxDeductions = 2353
        flxPayTypes = 2352
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 3044 and 3045.
    ''' </summary>
    Public Enum frmEnterprisePicker
        lblEnterprisesHeader = 3045
        Title = 3044
    End Enum

    ''' <summary>
    ''' This enumeration has five members within 5682 to 5687 and does not use 5685.
    ''' </summary>
    Public Enum frmExportClientCopy
        FinishedMessage = 5682
        lblExportToLabel = 5683
        lblFileLabel = 5684
        OpenDialogTitle = 5686
        Title = 5687
    End Enum

    ''' <summary>
    ''' This enumeration has twenty members, filling 4112 to 4131.
    ''' </summary>
    Public Enum frmFMPro
        btnClose = 4121
        btnFMProFileDialog = 4117
        btnNext = 4113
        btnPrevious = 4112
        cflxMain = 4122
        chkAdjustments = 4128
        chkHarvests = 4129
        chkSales = 4131
        chkShowAll = 4119
        lblDateFilter = 4127
        lblEndDate = 4125
        lblFMProFile = 4126
        lblStartDate = 4124
        lblStep1 = 4116
        lblStep2 = 4115
        lblStep3 = 4120
        lblTransactionType = 4130
        tabCriteria = 4114
        tabGrid = 4118
        Title = 4123
    End Enum

    ''' <summary>
    ''' This enumeration has nine members spread from 2925 to 2988.
    ''' </summary>
    Public Enum frmFMProFixedCostExport
        grdAccount = 2986
        grdSection = 2987
        lblAccountMethod = 2925
        lblDateRenge = 2936
        lblFrom = 2946
        lblInstructions = 2988
        lblTo = 2962
        lnkDateRange = 2968
        Title = 2985
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members, from 4132 to 4175.
    ''' </summary>
    Public Enum frmFMProSaleMap
        btnCancel = 4147
        btnOK = 4148
        lblAdjustmentLabel = 4135
        lblCardNoLabel = 4174
        lblCropIncomeAccount = 4152
        lblDeductionsTitle = 4151
        lblInstructions = 4175
        lblRebatesTitle = 4150
        lblTransactionType = 4149
        lblUsePSA = 4162
        Title = 4132
    End Enum

    ''' <summary>
    ''' This enumeration has nineteen members. The eleven column headers take 5828 to 5838, the tabs
    ''' and labels take 5205 to 5210, and the commands take 5847 and 5848.
    ''' </summary>
    Public Enum frmFairMarketValue
        cmdExcel = 5847
        cmdPrint = 5848
        ColumnHeaderCapBusAdjCost = 5828
        ColumnHeaderCapClass = 5829
        ColumnHeaderCapDescription = 5830
        ColumnHeaderCapFairMarketValue = 5831
        ColumnHeaderCapOriginalAdjCost = 5832
        ColumnHeaderCapPurchaseDate = 5833
        ColumnHeaderGenAssetAccount = 5834
        ColumnHeaderGenFairMarketValue = 5835
        ColumnHeaderGenNumberOfUnits = 5836
        ColumnHeaderGenUnitLabel = 5837
        ColumnHeaderGenUnitValue = 5838
        lblCapitalAssets = 5207
        lblGeneralAssets = 5206
        lblYear = 5210
        tbpCapitalAssets = 5209
        tbpGeneralAssets = 5208
        Title = 5205
    End Enum

    ''' <summary>
    ''' This enumeration has twenty members within 4983 to 5007, mixing controls with validation and
    ''' confirmation messages.
    ''' </summary>
    Public Enum frmFiscalYears
        BeginningMustBeImmediatelyAfter = 5006
        btnApplyEdit = 4989
        btnCreateNewYear = 4990
        CanOnlyShortenCurrent = 5003
        ConfirmCreateNew = 5002
        ConfirmShorten = 5001
        FiscalYearMoreThanOneYear = 5005
        flxFiscalYears = 4983
        grpCreateNewYear = 4991
        grpCurrentFiscalYear = 4992
        grpEditYearEnd = 4993
        lblCreateNewYear = 4994
        lblCurrentFiscalYear = 4995
        lblCurrentFiscalYearLabel = 4996
        lblEditYearEnd = 4997
        lblFiscalYearEnd = 4998
        lblFiscalYearsHeader = 4986
        ShortenDateInvalid = 5007
        Title = 5000
        YearEndBeforeYearBegin = 5004
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 3824, 3825 and 3829 to 3832.
    ''' </summary>
    Public Enum frmGeneralJournal
        flxAccount = 3825
        flxCredit = 3829
        flxDebit = 3830
        flxDescription = 3831
        flxQuantity = 3832
        lblTransNo = 3824
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 3905 and 3906.
    ''' </summary>
    Public Enum frmHistoricalDetail
        lblTotalGST = 3905
        lblTotalPST = 3906
    End Enum

    ''' <summary>
    ''' This enumeration has five members: 5673 to 5675, 5677 and 5679.
    ''' </summary>
    Public Enum frmImportClientCopy
        FinishedMessage = 5679
        lblExtractToLabel = 5675
        lblFileLabel = 5674
        OpenDialogTitle = 5677
        Title = 5673
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 3818.
    ''' </summary>
    Public Enum frmInventoryAdjustment
        lblTransNo = 3818
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 5440.
    ''' </summary>
    Public Enum frmInventoryDetailTrans
        btnEditGrades = 5440
    End Enum

    ''' <summary>
    ''' This enumeration has five members: 5075 to 5078 plus btnEditGrades at 5373.
    ''' </summary>
    Public Enum frmInventoryEdit
        btnEditGrades = 5373
        btnReloadGrid = 5078
        grpAccount = 5075
        grpDateRange = 5076
        lblAccountLabel = 5077
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-three members within 2831 to 2858.
    ''' </summary>
    Public Enum frmInvoiceTemplate
        btnLogoBrowse = 2841
        btnLogoDelete = 2842
        btnPrintTest = 2847
        btnReset = 2846
        chkBorderShow = 2844
        chkBusinessInformationShow = 2835
        chkCompanyLogoShow = 2840
        chkGSTNumberShow = 2837
        chkInvoiceNumberShow = 2838
        chkMessageShow = 2845
        chkUnitPriceShow = 2839
        grpInclude = 2833
        grpPosition = 2834
        grpType = 2832
        lblChCustomerInformation = 2855
        lblChGSTNumber = 2853
        lblChInvoiceLabel = 2850
        lblDateFormat = 2836
        lblInvoiceTemplateName = 2831
        lblLogoScale = 2843
        PrintTestDescription = 2857
        PrintTestQuantityLabel = 2858
        Title = 2856
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-seven members within 4234 to 4262. The column headings take 4251
    ''' to 4258.
    ''' </summary>
    Public Enum frmLoanCalculator
        btnDone = 4248
        btnPrint = 4249
        btnSetup = 4260
        btnShowTable = 4250
        btnTable = 4261
        ErLoanInvPmt = 4259
        lblAnnualInterestRate = 4241
        lblCalculatedPayment = 4244
        lblDescription = 4237
        lblDisclaimer = 4262
        lblFirstPaymentDueDate = 4245
        lblLoanAmount = 4240
        lblPaymentOverride = 4243
        lblPaymentOverrideMore = 4247
        lblPaymentsPerYear = 4246
        lblSubHeader = 4238
        lblTerm = 4242
        lblTitle = 4239
        LoanCalBegBalanceColHeading = 4251
        LoanCalCumulativeInColHeading = 4252
        LoanCalEndingBalanceColHeading = 4253
        LoanCalExtraPaymentColHeading = 4254
        LoanCalInterestColHeading = 4255
        LoanCalPmtDateColHeading = 4256
        LoanCalPmtNoColHeading = 4257
        LoanCalPrincipalColHeading = 4258
        Title = 4234
    End Enum

    ''' <summary>
    ''' Menu values lie mostly within 2382 to 2520, with later items at 3052 to 3062, 3108, 3185 and
    ''' 4982 to 5892. A prefix group such as mnuRp is spread across several ranges, so menu order
    ''' cannot be taken from the values.
    ''' </summary>
    Public Enum frmMainMenu
        mnuACAccountantNotes = 5669
        mnuAccountant = 5668
        mnuACExportClientFile = 5670
        mnuACImportClientFile = 5671
        mnuBenchmarking = 2660
        mnuCascade = 2382
        mnuFiBackup = 2383
        mnuFiConvert = 5119
        mnuFiCreateAccountantsCopy = 5533
        mnuFiExit = 2384
        mnuFiImportAccountantsCopy = 5534
        mnuFile = 2392
        mnuFiNew = 2385
        mnuFiOpen = 2386
        mnuFiRebuild = 2387
        mnuFiRestore = 2388
        mnuFiRevertToSnapshot = 2389
        mnuFiSample = 3108
        mnuFiSaveAs = 2390
        mnuFiSaveSnapshot = 2391
        mnuFiUndoAccountantsCopy = 5535
        mnuHelp = 2393
        mnuHpAbout = 2394
        mnuHpActivate = 5767
        mnuHpContents = 2395
        mnuHpCustomerCare = 5309
        mnuHpCustomerCareLink = 5310
        mnuHpManual = 2396
        mnuHpSearch = 2397
        mnuReports = 2398
        mnuRpBalanceSheet = 2400
        mnuRpBank = 2401
        mnuRpCapitalAssetSchedule = 2405
        mnuRpCashReconciliation = 2406
        mnuRpCCASchedule = 2404
        mnuRpChartOfAccounts = 2411
        mnuRpConsole = 2413
        mnuRpGeneralLedger = 2418
        mnuRpIncomeExpense = 3052
        mnuRpInventory = 3059
        mnuRpInventoryDet = 3060
        mnuRpLoan = 3061
        mnuRpNetWorth = 3053
        mnuRpPsPayables = 3058
        mnuRpRcReceivables = 3057
        mnuRpT1163 = 2453
        mnuRpT2042 = 3054
        mnuRpTransactions = 3056
        mnuRpTrialBalance = 3055
        mnuSeBusinessInformation = 2461
        mnuSeCapitalAssets = 2464
        mnuSeCCASchedule = 2462
        mnuSeChartOfAccounts = 2465
        mnuSeContacts = 2476
        mnuSeDetailedInventory = 2466
        mnuSeEnterprises = 2467
        mnuSeFairMarketValue = 2468
        mnuSeFiscalYears = 4982
        mnuSeMandatoryAccounts = 2469
        mnuSeOpeningBalances = 2470
        mnuSeOptMandInvAdj = 2463
        mnuSePaSetup = 2472
        mnuSePastYearsBalanceSheet = 2473
        mnuSePastYearsFairMarketValue = 2785
        mnuSePastYearsIncomeExpenses = 2474
        mnuSePreferences = 2477
        mnuSetup = 2479
        mnuTlAccountComparison = 2480
        mnuTlBankRec = 2481
        mnuTlBudget = 2482
        mnuTlCaisSupplemental = 2483
        mnuTlCashflow = 2484
        mnuTlCustomizeToolbar = 2485
        mnuTlDashboard = 2486
        mnuTlExportTo = 2487
        mnuTlExportToCaseWare = 2488
        mnuTlExportToDrill = 2489
        mnuTlExportToSYTATO = 3856
        mnuTlExportToFieldMaster = 2490
        mnuTlImportFrom = 2491
        mnuTlImportFromAgriStability = 3454
        mnuTlImportFromBank = 2859
        mnuTlImportFromFMPRO = 2492
        mnuTlImportFromQuickbooks = 2493
        mnuTlImportFromSimply = 2494
        mnuTlLoanCalculator = 2495
        mnuTlMaAssetDepreciation = 2496
        mnuTlMaFinancialRatios = 3062
        mnuTlManagement = 2498
        mnuTlQlAnalyst2012 = 5892
        mnuTlQlCalculator = 2499
        mnuTlQlFieldMaster = 2500
        mnuTlQlNotepad = 2501
        mnuTlQuicklinks = 2502
        mnuTlTaxForcaster = 2503
        mnuTlYearEndProcess = 2504
        mnuTools = 2505
        mnuTransactions = 2519
        mnuTransEdit = 2518
        mnuTrEnter = 2506
        mnuTrGeneralJournal = 2507
        mnuTrGenerateStatements = 2508
        mnuTrInventoryAdj = 2509
        mnuTrPayroll = 2510
        mnuTrPayrollRemit = 3476
        mnuTrPointOfSale = 2511
        mnuTrPrintQueue = 2512
        mnuTrPrintQueuedCheques = 2513
        mnuTrPrintQueuedInvoices = 2514
        mnuTrPrintQueuedStatements = 2515
        mnuTrProcessGSTReturn = 2516
        mnuTrProcessGSTReturnQC = 3372
        mnuTrProcessPSTReturn = 2517
        mnuWindow = 2520
        Title = 2664
        VersionAbbrev = 3185
    End Enum

    ''' <summary>
    ''' This enumeration has five members: 3408 to 3411 and lblInstructions at 4879.
    ''' </summary>
    Public Enum frmMandatoryAccountSetup
        lblGSTCollected = 3408
        lblGSTPaid = 3409
        lblInstructions = 4879
        lblPSTCollected = 3410
        lblPSTPaid = 3411
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 5429 and 5430. frmPreferences uses the same two names with
    ''' 5374 and 5375.
    ''' </summary>
    Public Enum frmNewDatabase
        chkPSA = 5430
        lblPSADescription = 5429
    End Enum

    ''' <summary>
    ''' This enumeration has ten members, filling 5735 to 5744.
    ''' </summary>
    Public Enum frmOpeningBalance
        btnCancel = 5739
        btnRecap = 5737
        btnSave = 5738
        lblBalance = 5741
        lblDescription = 5736
        lblNew = 5744
        lblOffsetAccount = 5742
        lblOld = 5743
        lblQuantity = 5740
        Title = 5735
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 5457.
    ''' </summary>
    Public Enum frmOpeningBalances
        lblInstructions = 5457
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 2367.
    ''' </summary>
    Public Enum frmPayTypePicker
        Title = 2367
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-seven members: 5551 and 5555 to 5571, plus the column headers
    ''' 5646 to 5667. The gap from 5552 to 5554 holds the TitleEdit members of the three cheque
    ''' forms.
    ''' </summary>
    Public Enum frmPayrollEntry
        btnCreate = 5563
        btnRecord = 5571
        btnRemit = 5567
        ColumnHeaderAmount = 5667
        ColumnHeaderChequeType = 5646
        ColumnHeaderDate = 5651
        ColumnHeaderEmpNo = 5647
        ColumnHeaderName = 5649
        ColumnHeaderNumber = 5652
        ColumnHeaderStatus = 5650
        ColumnHeaderTag = 5653
        ColumnHeaderYTD = 5654
        grpChequeType = 5561
        grpProcessMode = 5558
        lblCheques = 5565
        lblEmployees = 5562
        lblPaychequeDate = 5570
        lblPayCycle = 5568
        lblPayPeriod = 5569
        optCreAdvance = 5559
        optCreAuto = 5564
        optCreManual = 5556
        optCreRegular = 5555
        optCreVacation = 5560
        tbpCreate = 5557
        tbpRecord = 5566
        Title = 5551
    End Enum

    ''' <summary>
    ''' This enumeration has sixteen members: 3532, 3533 and 3535, then 5702 to 5705 and 5707 to
    ''' 5715. Payroll's remit frequencies use 5700 and 5701, just below this range.
    ''' </summary>
    Public Enum frmPayrollRemit
        grpRecord = 5708
        grpSelect = 5707
        lblHSFRate = 5714
        lblHSFRateOverride = 5713
        lblInstructionsCRA = 3532
        lblInstructionsQuebec = 3533
        lblInstructionsRecord1 = 5710
        lblInstructionsRecord2 = 5711
        lblInstructionsTag = 3535
        lblRemContactLabel = 5712
        lblRemTotalRemit = 5709
        lblTag = 5715
        optCRA = 5703
        optQuebec = 5704
        optTag = 5705
        Title = 5702
    End Enum

    ''' <summary>
    ''' This enumeration has nine members, from 3494 to 3526 and 5655 to 5665.
    ''' </summary>
    Public Enum frmPayrollWizard
        BenefitsListColumnHeaderName = 5656
        DeductionsListColumnHeaderName = 5663
        EmployeeColumnHeaderEmpNoShort = 5664
        EmployeeColumnHeaderName = 5665
        EmployeeColumnHeaderStatus = 5666
        lblWCBAccount = 3526
        lblWCBRemitCardName = 3494
        lblWCBRemitFrequency = 3501
        PayTypeListColumnHeaderName = 5655
    End Enum

    ''' <summary>
    ''' This enumeration has eighteen members from 3375 to 5839, with no single block.
    ''' </summary>
    Public Enum frmPreferences
        chkPrintImmediately = 5514
        chkPSA = 5374
        grpGSTPSTOverride = 3375
        grpGSTPSTOverrideHSTOnly = 3376
        lblChequePurchase = 5488
        lblPrefChequingAcctLabel = 5188
        lblPrefGSTPaybCardNoLabel = 3380
        lblPrefGSTRecvCardNoLabel = 3379
        lblPrefPOSCashCardNoLabel = 5189
        lblPrefPOSDefaultBankAcctLabel = 5190
        lblPrefPSTPaybCardNoLabel = 3382
        lblPrefPSTRecvCardNoLabel = 3381
        lblPSADescription = 5375
        lblPurchaseCheque = 5489
        lblPurchaseChequeLink = 5839
        lblTransactionMain = 5481
        lblTransactionSubLeft = 5482
        lblTransactionSubRight = 5483
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 4737 and 4738.
    ''' </summary>
    Public Enum frmProgress
        btnClose = 4737
        Title = 4738
    End Enum

    ''' <summary>
    ''' This enumeration has ten members, filling 5770 to 5779.
    ''' </summary>
    Public Enum frmRegister
        btnActivate = 5779
        btnSkip = 5778
        lblActivationNum = 5777
        lblDescription1 = 5771
        lblDescription2 = 5772
        lblDescription3 = 5773
        lblRegistrationNum = 5775
        lblSerialNum = 5776
        lblUserType = 5774
        Title = 5770
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 3415 to 3417, 3438, 3439 and 3444.
    ''' </summary>
    Public Enum frmReportGrid
        cmlCollapseTree = 3438
        cmlColumns = 3417
        cmlExcel = 3415
        cmlPrint = 3416
        lblGrandTotal = 3444
        lblGroupBy = 3439
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 5846.
    ''' </summary>
    Public Enum frmReportGridColumns
        Title = 5846
    End Enum

    ''' <summary>
    ''' This enumeration has nine members, filling 4002 to 4010.
    ''' </summary>
    Public Enum frmReportsAcctReferencesRptDlg
        chkCashflow = 4009
        chkCCASchedule = 4006
        chkInvAdj = 4008
        chkInventory = 4007
        chkMandatory = 4005
        chkNisa = 4004
        chkT2042 = 4003
        chkUnreferenced = 4010
        lblModulesToInclude = 4002
    End Enum

    ''' <summary>
    ''' This enumeration has seven members, filling 3938 to 3944.
    ''' </summary>
    Public Enum frmReportsAgriStabilityRptDlg
        grpAcctMethod = 3942
        grpDepreciation = 3938
        optAccrual = 3943
        optCash = 3944
        optMaximum = 3940
        optNone = 3939
        optUser = 3941
    End Enum

    ''' <summary>
    ''' This enumeration has ten members within 3573 to 3583 and does not use 3579.
    ''' </summary>
    Public Enum frmReportsBalanceRptDlg
        grpAsAtDate = 3578
        grpDepreciation = 3580
        grpReportType = 3575
        optDetail = 3574
        optFiveYear = 3577
        optMaximum = 3582
        optNone = 3581
        optSingleYear = 3576
        optSummary = 3573
        optUser = 3583
    End Enum

    ''' <summary>
    ''' This enumeration has three members: 3537, 3538 and Title at 4726.
    ''' </summary>
    Public Enum frmReportsBankRecRptDlg
        lblBankAccount = 3538
        lblReconciliationDate = 3537
        Title = 4726
    End Enum

    ''' <summary>
    ''' This enumeration has two members: 3536 and Title at 4727.
    ''' </summary>
    Public Enum frmReportsBankReportDlg
        lblBankAccount = 3536
        Title = 4727
    End Enum

    ''' <summary>
    ''' This enumeration has seventeen members: 4303 to 4317 in full, plus ReportTitle at 5451 and
    ''' GrandTotal at 5452.
    ''' </summary>
    Public Enum frmReportsBudgetRptDlg
        btnCancel = 4304
        btnGenerate = 4305
        btnRemoveAll = 4306
        btnRemoveOne = 4307
        btnSelectAll = 4308
        btnSelectOne = 4309
        chkShowPersonal = 4311
        chkShowZero = 4312
        chkUseEnterprises = 4310
        colAvailable = 4316
        colSelectedEnterprise = 4317
        GrandTotal = 5452
        grpReportType = 4313
        optDetail = 4314
        optSummary = 4315
        ReportTitle = 5451
        Title = 4303
    End Enum

    ''' <summary>
    ''' This enumeration has four members: 3950 to 3952 and lblFiscalYear at 5039.
    ''' </summary>
    Public Enum frmReportsCCAScheduleRptDlg
        grpSchedule = 3950
        lblFiscalYear = 5039
        optCCA10 = 3951
        optStandard = 3952
    End Enum

    ''' <summary>
    ''' This enumeration has thirteen members, filling 3953 to 3965.
    ''' </summary>
    Public Enum frmReportsCapitalAssetRptDlg
        chkSpecificClass = 3965
        grpPurchasePrice = 3958
        grpSorting = 3961
        grpType = 3953
        optAdjusted = 3960
        optAll = 3957
        optCCA = 3962
        optCurrent = 3954
        optDescription = 3963
        optOriginal = 3959
        optPurchaseDate = 3964
        optPurchases = 3955
        optSales = 3956
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 5851, 5853 and 5857 to 5860. It shares option names with
    ''' the previous dialog, but the values are unrelated.
    ''' </summary>
    Public Enum frmReportsCapitalAssetsRptDlg
        cboFiscalYear = 5860
        grpReportType = 5859
        optAll = 5851
        optCurrent = 5853
        optPurchases = 5857
        optSales = 5858
    End Enum

    ''' <summary>
    ''' This enumeration has three members, filling 3596 to 3598.
    ''' </summary>
    Public Enum frmReportsCashFlow5YrRpt
        chkShowCurrentYearProjected = 3597
        chkShowZeroBalances = 3598
        grpOptions = 3596
    End Enum

    ''' <summary>
    ''' This enumeration has ten members, from 4475 to 4505 plus 5427 and 5428.
    ''' </summary>
    Public Enum frmReportsCashFlowRptDlg
        btnCancel = 4475
        btnGenerate = 4476
        chkOptionsShowZero = 4492
        grpDate = 4495
        grpOptions = 4496
        optDateFullYear = 4499
        optDateQuarterly = 4501
        ReportTitle = 5427
        rptTotalCol = 5428
        Title = 4505
    End Enum

    ''' <summary>
    ''' This enumeration has fourteen members, filling 3923 to 3936.
    ''' </summary>
    Public Enum frmReportsCashReconciliationRptDlg
        grpAccounts = 3923
        grpDateRange = 3929
        lblEndDate = 3936
        lblRange = 3928
        lblSingle = 3927
        lblStartDate = 3935
        optAll = 3926
        optAllPeriods = 3934
        optFirst = 3930
        optFourth = 3933
        optRange = 3925
        optSecond = 3931
        optSingle = 3924
        optThird = 3932
    End Enum

    ''' <summary>
    ''' This enumeration has twelve members within 3989 to 4001 and does not use 3997.
    ''' </summary>
    Public Enum frmReportsChartofAccountsRptDlg
        grpOptions = 3995
        grpType = 3989
        optAccountClassReport = 3993
        optCAISReference = 3994
        optDetail = 3991
        optEnterprises = 3992
        optSummary = 3990
        optViewAccount = 3996
        optViewInventory = 4001
        optViewPercentBusiness = 4000
        optViewQuantity = 3998
        optViewT2042 = 3999
    End Enum

    ''' <summary>
    ''' This enumeration has fourteen members, filling 3612 to 3625.
    ''' </summary>
    Public Enum frmReportsCoverPageRptDlg
        ctxtTitle = 3625
        lblAddress1 = 3615
        lblAddress2 = 3616
        lblCity = 3617
        lblDate = 3623
        lblEmail = 3622
        lblFax = 3621
        lblInfo1 = 3612
        lblMessage = 3624
        lblName = 3614
        lblPhone = 3620
        lblPostalCode = 3619
        lblProvince = 3618
        lblTitle = 3613
    End Enum

    ''' <summary>
    ''' This enumeration has twelve members within 3599 to 3611 and does not use 3608.
    ''' </summary>
    Public Enum frmReportsFairMarketValueRptDlg
        lblCapitalFilter = 3609
        lblClassAll = 3611
        lblClassSingle = 3610
        lblEndAccount = 3606
        lblFilter = 3601
        lblStartAccount = 3605
        lblStartClass = 3607
        optAccountAll = 3604
        optAccountRange = 3603
        optAccountSingle = 3602
        tabCapitalAssets = 3600
        tabGeneralAssets = 3599
    End Enum

    ''' <summary>
    ''' This enumeration has ten members, filling 3979 to 3988.
    ''' </summary>
    Public Enum frmReportsGeneralLedgerRptDlg
        chkCash = 3987
        chkOpeningBalance = 3988
        chkSort = 3986
        grpAccount = 3982
        optAccountAll = 3985
        optAccountRange = 3984
        optAccountSingle = 3983
        optDateAll = 3981
        optDateRange = 3980
        optDateSingle = 3979
    End Enum

    ''' <summary>
    ''' This enumeration has values from 3539 to 5842. The Title members take 4718 to 4724, and the
    ''' chart and style options were placed at 5105 and 5201 to 5202.
    ''' </summary>
    Public Enum frmReportsIncExpRptDlg
        chkUseEnterpriseSplits = 5842
        grpAcctMethod = 3548
        grpDate = 3558
        grpDepreciation = 3551
        grpIncomeExpense = 3555
        grpReportStyle = 5201
        grpReportType = 3545
        lblAvailableEnterprises = 3567
        lblEndDate = 3565
        lblEnterpiseTableTitle = 5106
        lblGridTitle = 5253
        lblSelectedEnterprises = 3568
        lblStartDate = 3564
        optAccrual = 3549
        optAllPeriods = 3563
        optBudget = 3546
        optCash = 3550
        optChartBar = 5105
        optChartLine = 3541
        optDetail = 3540
        optEnterprise = 3547
        optExpense = 3557
        optFiveYear = 3543
        optGeneral = 3542
        optIncome = 3556
        optMaximum = 3553
        optNone = 3552
        optPersonalBudget = 5202
        optSummary = 3539
        optUser = 3554
        TitleBudget = 4719
        TitleBudgetComp = 4723
        TitleDefault = 4718
        TitleEntComp = 4720
        TitleFiveYr = 4721
        TitleIncExpChart = 4724
        TitlePersonalBudget = 4722
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 3670 to 3672, 3687, 3688 and 5241.
    ''' </summary>
    Public Enum frmReportsInventoryDetRptDlg
        btnAll = 3670
        grdAccount = 3687
        grdCommodity = 3688
        grdDescription = 5241
        optOptionGrade = 3671
        optOptionGradeTrans = 3672
    End Enum

    ''' <summary>
    ''' This enumeration has eight members, filling 3634 to 3641.
    ''' </summary>
    Public Enum frmReportsInventoryRptDlg
        chkShowZero = 3640
        grpAccount = 3636
        grpDate = 3639
        lblSortBy = 3641
        optAll = 3638
        optDetail = 3635
        optSingle = 3637
        optSummary = 3634
    End Enum

    ''' <summary>
    ''' This enumeration has eight members, filling 3626 to 3633.
    ''' </summary>
    Public Enum frmReportsLoanRptDlg
        chkShowZeroBalances = 3632
        grpAccount = 3628
        grpDate = 3631
        lblAsAtDateLabel = 3633
        optAll = 3630
        optDetail = 3627
        optSingle = 3629
        optSummary = 3626
    End Enum

    ''' <summary>
    ''' This enumeration has nine members: 3588 to 3595 and lblAsAtDateLabel at 5800.
    ''' </summary>
    Public Enum frmReportsNetWorthRptDlg
        grpReportType = 3591
        lblAsAtDateLabel = 5800
        lblUpdateVals = 3588
        lnkUpdateFMV = 3589
        lnkUpdateInventory = 3590
        optChart5Year = 3595
        optChartCurrentYear = 3594
        optDetail = 3593
        optSummary = 3592
    End Enum

    ''' <summary>
    ''' This enumeration has nineteen members, filling 3698 to 3716.
    ''' </summary>
    Public Enum frmReportsPayrollEarningsDeductionsDlg
        chkActive = 3714
        chkLeave = 3715
        chkTerminated = 3716
        grpDate = 3708
        grpEmployees = 3703
        grpReportType = 3698
        grpStatus = 3701
        grpYear = 3702
        lblFrom = 3712
        lblTo = 3713
        optAllEmployees = 3704
        optAllRecords = 3709
        optDate = 3711
        optDetail = 3700
        optEmployeeNumber = 3706
        optName = 3707
        optPayPeriod = 3710
        optSummary = 3699
        optTag = 3705
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members: 3677 to 3684, 3695, 3880 and 3881.
    ''' </summary>
    Public Enum frmReportsPayrollEmployeeProfileDlg
        btnSelectAll = 3695
        chkActive = 3682
        chkLeave = 3683
        chkTerminated = 3684
        flxMain = 3880
        grpEmployeeStatus = 3678
        grpReportType = 3677
        grpTag = 3679
        lblEmployeeHeader = 3881
        optDetail = 3681
        optSummary = 3680
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members: 3718 to 3727 and lblYear at 5843.
    ''' </summary>
    Public Enum frmReportsPayrollEmployeeYTDDlg
        chkActive = 3725
        chkLeave = 3726
        chkTerminated = 3727
        grpEmployees = 3720
        grpStatus = 3718
        grpYear = 3719
        lblYear = 5843
        optAll = 3721
        optName = 3724
        optNumber = 3723
        optTag = 3722
    End Enum

    ''' <summary>
    ''' This enumeration has values from 3309 to 3371, plus lblYear at 5844. It shares names such as
    ''' lnkCRAFileTransfer with the T4 dialog, but with unrelated values.
    ''' </summary>
    Public Enum frmReportsPayrollRL1RptDlg
        btnSelectAll = 3309
        chkCreateXML = 3310
        chkRL1Slip = 3311
        chkRL1SlipBack = 3312
        chkRL1Summary = 3313
        chkRL1SummaryBack = 3314
        flxMain = 3315
        grpContact = 3316
        grpOptions = 3317
        grpRL1Type = 3319
        grpYear = 3320
        lblAccountNumber = 3371
        lblContactEmailAddress = 3321
        lblContactExtensionNumber = 3322
        lblContactName = 3323
        lblContactPhoneNumber = 3324
        lblCurrentFileNumber = 3347
        lblCurrentRL1NumberXML = 3346
        lblEmployeeHeader = 3325
        lblLanguageOfCommunication = 3326
        lblTransmitterNumber = 3330
        lblTypeOfTransmitter = 3348
        lblYear = 5844
        lnkCRAFileTransfer = 3331
        lnkCRAFileTransferAddress = 3332
        optFiledByMedia = 3344
        optFiledByOnLine = 3345
        optRL1Amended = 3333
        optRL1Cancelled = 3334
        optRL1Original = 3335
        tbpEmployees = 3336
        tbpInfo = 3337
        Title = 3338
    End Enum

    ''' <summary>
    ''' This enumeration has nineteen members, filling 3734 to 3752.
    ''' </summary>
    Public Enum frmReportsPayrollRegisterDlg
        chkActive = 3735
        chkLeave = 3736
        chkTerminated = 3737
        grpDate = 3743
        grpEmployees = 3738
        grpReportType = 3750
        grpStatus = 3734
        grpYear = 3747
        lblFrom = 3748
        lblTo = 3749
        optAllEmployees = 3739
        optDatesAll = 3744
        optDatesChequeDate = 3746
        optDatesPayPeriod = 3745
        optDetail = 3752
        optName = 3742
        optNumber = 3741
        optSummary = 3751
        optTag = 3740
    End Enum

    ''' <summary>
    ''' This enumeration has seven members, filling 3753 to 3759.
    ''' </summary>
    Public Enum frmReportsPayrollRemittanceDlg
        grpType = 3753
        lblPeriod = 3759
        optDetail = 3755
        optQuebecDetail = 3757
        optQuebecSummary = 3756
        optSummary = 3754
        optTag = 3758
    End Enum

    ''' <summary>
    ''' This enumeration has four members, filling 3673 to 3676.
    ''' </summary>
    Public Enum frmReportsPayrollSetupDlg
        chkBenefits = 3675
        chkDeductions = 3676
        chkPayTypes = 3674
        grpOptions = 3673
    End Enum

    ''' <summary>
    ''' This enumeration has thirty-two members: 3760 to 3789 in full, plus
    ''' lnkCRAFileTransferAddress at 4715 and lblYear at 5845.
    ''' </summary>
    Public Enum frmReportsPayrollT4RptDlg
        btnSelectAll = 3773
        chkCreateXML = 3770
        chkT4Box54 = 3767
        chkT4Slip = 3765
        chkT4SlipBack = 3766
        chkT4Summary = 3768
        chkT4SummaryBack = 3769
        flxMain = 3786
        grpContact = 3777
        grpOptions = 3764
        grpT4Summary = 3782
        grpType = 3760
        grpYear = 3771
        lblAccountNumber = 3789
        lblEmailAddress = 3781
        lblEmployeeHeader = 3785
        lblExtension = 3780
        lblLanguageOfCommunication = 3776
        lblName = 3778
        lblSin1 = 3783
        lblSin2 = 3784
        lblSubmissionReferenceID = 3774
        lblTelephoneNumber = 3779
        lblTransmitterNumber = 3775
        lblYear = 5845
        lnkCRAFileTransfer = 3772
        lnkCRAFileTransferAddress = 4715
        optT4Amended = 3762
        optT4Cancelled = 3763
        optT4Original = 3761
        tabEmployees = 3787
        tabOtherInfo = 3788
    End Enum

    ''' <summary>
    ''' This enumeration has twelve members, filling 3911 to 3922.
    ''' </summary>
    Public Enum frmReportsPurchaseSaleAnalysisRptDlg
        grpCustomer = 3915
        grpSupplier = 3920
        optAllCustomers = 3917
        optAllSuppliers = 3922
        optPurchaseDetail = 3919
        optPurchaseSummary = 3918
        optSalesDetail = 3914
        optSalesSummary = 3913
        optSingleCustomer = 3916
        optSingleSupplier = 3921
        tabPurchases = 3912
        tabSales = 3911
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 5801.
    ''' </summary>
    Public Enum frmReportsRL1RptDlg
        TempNoBarCodeMessage = 5801
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 3937.
    ''' </summary>
    Public Enum frmReportsTaxRptDlg
        lblRemittanceNumber = 3937
    End Enum

    ''' <summary>
    ''' This enumeration has nine members, filling 3966 to 3974.
    ''' </summary>
    Public Enum frmReportsTransactionRptDlg
        chkDate = 3967
        chkDocNo = 3969
        chkSession = 3973
        chkSortDate = 3974
        chkTransNo = 3971
        grpFilters = 3966
        lblDateInfo = 3968
        lblDocNoInfo = 3970
        lblTransNoInfo = 3972
    End Enum

    ''' <summary>
    ''' This enumeration has four members, filling 3584 to 3587.
    ''' </summary>
    Public Enum frmReportsTrialBalanceRptDlg
        chkShowZeroBalance = 3585
        grpDate = 3586
        grpOptions = 3584
        lblAsAtDateLabel = 3587
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 4746 to 4750 and btnConvert at 5120.
    ''' </summary>
    Public Enum frmStartup
        btnConvert = 5120
        btnExit = 4746
        btnNew = 4747
        btnOpen = 4748
        btnRestore = 4749
        btnSample = 4750
    End Enum

    ''' <summary>
    ''' This enumeration has five members: 5325 to 5327, 5453 and 5454.
    ''' </summary>
    Public Enum frmStatementQueue
        lblAsAtDate = 5325
        lblNumCopies = 5327
        lblTableContact = 5453
        lblTableDate = 5454
        optShowPaidInvoices = 5326
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 5528, 5529, 5536, 5537, 5733 and 5745.
    ''' </summary>
    Public Enum frmSyncAccountantCopy
        FinishedMessage = 5733
        lblFileLabel = 5529
        OpenDialogFilter = 5536
        OpenDialogTitle = 5537
        PDFFileName = 5745
        Title = 5528
    End Enum

    ''' <summary>
    ''' This enumeration has seven members within 4923 to 4944.
    ''' </summary>
    Public Enum frmT1163CodeEdit
        AddCaption = 4923
        chkShowOnAgriStabilitySupplementary = 4940
        EditCaption = 4941
        lblAccountType = 4944
        lblCode = 4925
        lblDescription = 4929
        lblReportSection = 4924
    End Enum

    ''' <summary>
    ''' The T1163 list uses 4900 to 4903 for its buttons and Title 4905. The T2042 list puts the
    ''' same buttons 6 higher (btnEdit 4900 vs 4906) but its Title only 5 higher (4905 vs 4910).
    ''' </summary>
    Public Enum frmT1163CodeList
        btnAdd = 4901
        btnDelete = 4902
        btnEdit = 4900
        btnSelect = 4903
        ConfirmDelete = 4921
        flxColCode = 4911
        flxColDescription = 4912
        PickFromList = 4919
        Title = 4905
    End Enum

    ''' <summary>
    ''' This enumeration has four members: 4896, 4897, 4913 and 4914.
    ''' </summary>
    Public Enum frmT1163CodePicker
        flxColCode = 4913
        flxColDescription = 4914
        lblHeader = 4896
        Title = 4897
    End Enum

    ''' <summary>
    ''' This enumeration has five members: 4936, 4937 and 4942 to 4945.
    ''' </summary>
    Public Enum frmT2042CodeEdit
        AddCaption = 4942
        EditCaption = 4943
        lblAccountType = 4945
        lblCode = 4936
        lblDescription = 4937
    End Enum

    ''' <summary>
    ''' This enumeration has nine members: 4906 to 4910, 4915, 4916, 4920 and 4922.
    ''' </summary>
    Public Enum frmT2042CodeList
        btnAdd = 4907
        btnDelete = 4908
        btnEdit = 4906
        btnSelect = 4909
        ConfirmDelete = 4922
        flxColCode = 4915
        flxColDescription = 4916
        PickFromList = 4920
        Title = 4910
    End Enum

    ''' <summary>
    ''' This enumeration has four members: 4898, 4899, 4917 and 4918.
    ''' </summary>
    Public Enum frmT2042CodePicker
        flxColCode = 4917
        flxColDescription = 4918
        lblHeader = 4898
        Title = 4899
    End Enum

    ''' <summary>
    ''' This enumeration has thirteen members, filling 3394 to 3406.
    ''' </summary>
    Public Enum frmTaxReturnQuebec
        btnCancel = 3394
        btnGenerate = 3395
        btnSave = 3396
        grp1 = 3397
        grp2 = 3398
        lblChargeTo = 3402
        lblCutoffMonthGst = 3403
        lblCutoffMonthPst = 3404
        lblLastGSTDate = 3400
        lblLastPSTDate = 3401
        lblLastRemNumber = 3399
        lblMessage = 3405
        Title = 3406
    End Enum

    ''' <summary>
    ''' This enumeration has fifty-five members, filling 4389 to 4443. The lblText values follow
    ''' string sort order, not the number in the name: lblText10 is 4395 but lblText2 is 4404. The
    ''' lblText suffixes skip 19, 20, 22, 26, 30 and 46.
    ''' </summary>
    Public Enum frmToolBarEdit
        btnDefault = 4389
        btnSave = 4390
        btnUndo = 4391
        grpMain = 4392
        lblText0 = 4393
        lblText1 = 4394
        lblText10 = 4395
        lblText11 = 4396
        lblText12 = 4397
        lblText13 = 4398
        lblText14 = 4399
        lblText15 = 4400
        lblText16 = 4401
        lblText17 = 4402
        lblText18 = 4403
        lblText2 = 4404
        lblText21 = 4405
        lblText23 = 4406
        lblText24 = 4407
        lblText25 = 4408
        lblText27 = 4409
        lblText28 = 4410
        lblText29 = 4411
        lblText3 = 4412
        lblText31 = 4413
        lblText32 = 4414
        lblText33 = 4415
        lblText34 = 4416
        lblText35 = 4417
        lblText36 = 4418
        lblText37 = 4419
        lblText38 = 4420
        lblText39 = 4421
        lblText4 = 4422
        lblText40 = 4423
        lblText41 = 4424
        lblText42 = 4425
        lblText43 = 4426
        lblText44 = 4427
        lblText45 = 4428
        lblText47 = 4429
        lblText48 = 4430
        lblText49 = 4431
        lblText5 = 4432
        lblText50 = 4433
        lblText51 = 4434
        lblText52 = 4435
        lblText53 = 4436
        lblText6 = 4437
        lblText7 = 4438
        lblText8 = 4439
        lblText9 = 4440
        optHide = 4441
        optShow = 4442
        Title = 4443
    End Enum

    ''' <summary>
    ''' This enumeration has two members: TitleAR at 5214 and TitleAP at 5215.
    ''' </summary>
    Public Enum frmTransactionARAP
        TitleAP = 5215
        TitleAR = 5214
    End Enum

    ''' <summary>
    ''' This enumeration has six members, filling 3728 to 3733.
    ''' </summary>
    Public Enum frmTransactionDescription
        btnCancel = 3729
        btnOk = 3730
        lblChangeFrom = 3731
        lblChangeTo = 3732
        lblInstructions = 3733
        Title = 3728
    End Enum

    ''' <summary>
    ''' This enumeration has twenty-four members: 3642 to 3664 without 3655, plus lblSumGST at 3373
    ''' and lblSumPST at 3374.
    ''' </summary>
    Public Enum frmTransactionEdit
        btnDoneClose = 3657
        btnDoneRecord = 3664
        btnRecap = 3658
        chkPrint = 3656
        flxAccount = 3645
        flxAmount = 3648
        flxMemo = 3647
        flxPost = 3650
        flxQuantity = 3646
        flxTax = 3649
        flxType = 3644
        lblAmount = 3661
        lblBalanced = 3642
        lblBalancedOOB = 3643
        lblDescription = 3663
        lblDocType = 3652
        lblPsa = 3654
        lblSumGST = 3373
        lblSumPST = 3374
        lblTransAcctNo = 3660
        lblTransCardNo = 3659
        lblTransDate = 3653
        lblTransNo = 3662
        Text = 3651
    End Enum

    ''' <summary>
    ''' This enumeration has nineteen members within 2867 to 2902.
    ''' </summary>
    Public Enum frmTransactionImport
        ActionColumn = 2887
        AmountColumn = 2885
        DateColumn = 2884
        DescriptionColumn = 2886
        ExactMatchDuplicatesWarning = 2901
        grpStatementInfo = 2870
        lblBalanceLabel = 2875
        lblBankAccount = 2869
        lblBankFile = 2868
        lblDateEndLabel = 2873
        lblDateStartLabel = 2872
        lblMatch = 2894
        lblMatchColor = 2896
        lblPartialMatch = 2895
        lblPartialMatchColor = 2897
        lblStep1Header = 2867
        lblStep2Header = 2880
        lblTransactionsLabel = 2874
        Title = 2902
    End Enum

    ''' <summary>
    ''' This enumeration has three members, filling 5053 to 5055.
    ''' </summary>
    Public Enum frmTransactionNotes
        lblExternalNotes = 5054
        lblInternalNotes = 5053
        Title = 5055
    End Enum

    ''' <summary>
    ''' This enumeration has values from 3836 to 3877, plus lblGSTTotal at 3377, lblPSTTotal at 3378
    ''' and lblReference at 5693.
    ''' </summary>
    Public Enum frmTransactionPointOfSale
        btnDone = 3837
        btnRecap = 3839
        chkCash = 3840
        chkCheque = 3841
        chkCreditCard = 3842
        chkPrintInvoice = 3843
        chkQueueInvoice = 3844
        flxAccount = 3871
        flxDesc = 3872
        flxPrice = 3873
        flxQty = 3874
        flxTaxes = 3875
        flxTotal = 3876
        flxType = 3877
        lblBankAccount = 3848
        lblCustomerLabel = 3847
        lblDate = 3845
        lblGSTTotal = 3377
        lblPaymentMethod = 3849
        lblPsa = 3836
        lblPSTTotal = 3378
        lblReference = 5693
        lblShipTo = 3850
        lblSubTotalLabel = 3846
        lblTotalLabel = 3851
        optCash = 3852
        optCharge = 3853
        Text = 3854
    End Enum

    ''' <summary>
    ''' This enumeration has nine members, filling 5490 to 5498.
    ''' </summary>
    Public Enum frmTransactionsProcessTax
        btnCancel = 5491
        btnGenerate = 5495
        btnSave = 5490
        grpGSTRemittance = 5498
        grpPostingInfo = 5494
        lblChargeToLabel = 5492
        lblLastRemitDateLabel = 5497
        lblLastRemitNumLabel = 5496
        lblMessage = 5493
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 5615 to 5619 and FinishedMessage at 5696.
    ''' </summary>
    Public Enum frmUndoAccountantsCopy
        btnCancel = 5619
        btnOK = 5618
        FinishedMessage = 5696
        lblConfirmation = 5617
        lblDescription = 5616
        Title = 5615
    End Enum

    ''' <summary>
    ''' This enumeration has values from 4572 to 4713. Within a panel the label values are not
    ''' sequential: lblPnl1Label1 is 4581 while Label2 is 4579.
    ''' </summary>
    Public Enum frmYearEnd
        btnBack = 4574
        btnBrowseOldName = 4641
        btnCancel = 4575
        btnNext = 4573
        chkReport = 4577
        lblMerge1Header = 4689
        lblMerge1Label1 = 4690
        lblMerge1Label2 = 4691
        lblMerge1Label3 = 4692
        lblMerge1Label4 = 4693
        lblMerge2Header = 4696
        lblMerge2Label1 = 4697
        lblMerge2Label2 = 4698
        lblMerge3Header = 4699
        lblMerge3Label1 = 4700
        lblMerge3Label2 = 4701
        lblMerge3Label3 = 4702
        lblMerge4Header = 4704
        lblMerge4Label1 = 4705
        lblMerge4Label2 = 4706
        lblMerge4Label3 = 4707
        lblMerge4Label4 = 4708
        lblMerge5Header = 4709
        lblMerge5Label1 = 4710
        lblMerge6Header = 4711
        lblMerge6Label1 = 4712
        lblMerge6Label2 = 4713
        lblPnl1Header = 4588
        lblPnl1Label1 = 4581
        lblPnl1Label2 = 4579
        lblPnl1Label3 = 4584
        lblPnl1Label4 = 4580
        lblPnl1Label5 = 4583
        lblPnl1Label6 = 4582
        lblPnl2Header = 4634
        lblPnl2Label1 = 4633
        lblPnl2Label2 = 4631
        lblPnl3Header = 4685
        lblPnl3Label1 = 4682
        lblPnl3Label2 = 4683
        lblPnl3Label3 = 4684
        lblPnl4Header = 4601
        lblPnl4Label1 = 4598
        lblPnl4Label2 = 4599
        lblPnl5Header = 4609
        lblPnl5Label1 = 4606
        lblPnl5Label2 = 4607
        lblPnl5Label3 = 4608
        lblPnl6Header = 4619
        lblPnl6Label1 = 4613
        lblPnl6Label2 = 4618
        lblPnl7Header = 4624
        lblPnl7Label1 = 4623
        lblPnl8Header = 4595
        lblPnl8Label1 = 4592
        lblPnl8Label2 = 4591
        lblPnl8Label3 = 4590
        lblPnl8Label4 = 4594
        lblPnl9Header = 4686
        lblPnl9Label1 = 4687
        lblPnl9Label2 = 4688
        lnkRestrictions = 4576
        optBudgetLast = 4616
        optBudgetLeave = 4615
        optBudgetSame = 4620
        optBudgetZero = 4617
        optDepMaxMg = 4658
        optDepMaxSt = 4610
        optDepNoneMg = 4653
        optDepNoneSt = 4605
        optDepUserMg = 4659
        optDepUserSt = 4611
        Title = 4572
    End Enum

    ''' <summary>
    ''' This enumeration has two members, 5731 and 5732.
    ''' </summary>
    Public Enum rptAccountantSyncReport
        lblAccountantNotesLabel = 5732
        lblReportHeader = 5731
    End Enum

    ''' <summary>
    ''' The brackets around type escape the VB keyword Type so that it can be a member name. Callers
    ''' write rptBank.type or rptBank.[type].
    ''' </summary>
    Public Enum rptBank
        title = 5036
        [type] = 5037
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members, filling 5090 to 5100.
    ''' </summary>
    Public Enum rptCCASchedule
        AdditionsAtCost = 5092
        AssetDescription = 5100
        BaseAmount = 5096
        ClaimCCA = 5098
        ClassCCA = 5090
        HalfOf = 5095
        ProceedsOfDisposition = 5093
        RateCCA = 5097
        SubTotal = 5094
        UCCBeginningOfYear = 5091
        UCCEndOfYear = 5099
    End Enum

    ''' <summary>
    ''' This enumeration has six members: 2301 to 2305 and lblTitleMain at 5547.
    ''' </summary>
    Public Enum rptCais
        lblCode = 2303
        lblDescription = 2305
        lblTitle = 2301
        lblTitleMain = 5547
        lblTotal = 2302
        lblUnits = 2304
    End Enum

    ''' <summary>
    ''' This enumeration has thirteen members within 2285 to 2299 and does not use 2286 or 2288.
    ''' </summary>
    Public Enum rptCaisCrop
        lblAcres = 2289
        lblChangeInQuantity = 2298
        lblCropGrade = 2287
        lblEndingInventory = 2299
        lblLandlord = 2292
        lblQuantityProduced = 2293
        lblQuantityPurchased = 2294
        lblQuantitySold = 2295
        lblQuantityUsedAsFeed = 2296
        lblQuantityUsedAsSeed = 2297
        lblSectionHeader = 2285
        lblStartingInventory = 2290
        lblYield = 2291
    End Enum

    ''' <summary>
    ''' This enumeration has ten members, filling 2319 to 2328.
    ''' </summary>
    Public Enum rptCaisInputs
        lblChange = 2326
        lblEnding = 2320
        lblPurchased = 2324
        lblQuantity = 2328
        lblSectionHeaderInputs = 2321
        lblSectionHeaderPay = 2323
        lblSectionHeaderRec = 2322
        lblSold = 2325
        lblStarting = 2319
        lblVendor = 2327
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members, filling 2306 to 2316.
    ''' </summary>
    Public Enum rptCaisLivestock
        lblBirths = 2307
        lblChangeQuantity = 2314
        lblDeaths = 2310
        lblEnding = 2313
        lblPurchases = 2308
        lblSales = 2309
        lblSectionHeader = 2316
        lblStarting = 2306
        lblTotalTransfers = 2315
        lblTransfersIn = 2311
        lblTransfersOut = 2312
    End Enum

    ''' <summary>
    ''' This enumeration has seven members, filling 2329 to 2335.
    ''' </summary>
    Public Enum rptCaisPerish
        lblAmountReceived = 2332
        lblDateReceived = 2333
        lblDateSold = 2330
        lblInventoryDumped = 2335
        lblInventoryRemaining = 2334
        lblQuantitySold = 2331
        lblSectionHeader = 2329
    End Enum

    ''' <summary>
    ''' This enumeration has fifteen members: 5081 to 5089, 5101 to 5104, 5107 and 5108.
    ''' </summary>
    Public Enum rptCapitalAsset
        RptAdjustedCost = 5103
        RptBusinessPercent = 5082
        RptBusinessPortion = 5083
        RptGainOrLoss = 5087
        RptInPossession = 5088
        RptLastFairMarketValue = 5089
        RptNetBookValue = 5104
        RptOriginalCost = 5102
        RptPersonalPortion = 5084
        RptPurchaseAuditNumber = 5107
        RptPurchaseDate = 5101
        RptSaleAmount = 5086
        RptSaleAuditNumber = 5108
        RptSaleDate = 5085
        RptSerialNumber = 5081
    End Enum

    ''' <summary>
    ''' This enumeration has four members, filling 5017 to 5020. Its Cash (5020) is separate from
    ''' Reports.Cash (463).
    ''' </summary>
    Public Enum rptCashReconciliation
        AccrualAmount = 5017
        Cash = 5020
        Charges = 5018
        Payments = 5019
    End Enum

    ''' <summary>
    ''' This enumeration has seven members: 5152 to 5156, 5195 and 5823.
    ''' </summary>
    Public Enum rptConversionReport
        lblError = 5155
        lblErrorExp = 5156
        lblErrorType = 5195
        lblFileLocation = 5823
        lblID = 5154
        lblModule = 5153
        lblReportHeader = 5152
    End Enum

    ''' <summary>
    ''' This enumeration has nineteen members within 3424 to 3443, plus CaptionHoursRate at 3456.
    ''' </summary>
    Public Enum rptEarningsDeductionsSummary
        CaptionBenefits = 3427
        CaptionChqNum = 3432
        CaptionCPP = 3425
        CaptionCustomDeductions = 3428
        CaptionDate = 3443
        CaptionEI = 3426
        CaptionFirstName = 3440
        CaptionGrossEarnings = 3429
        CaptionHours = 3430
        CaptionHoursRate = 3456
        CaptionItx = 3424
        CaptionLastName = 3441
        CaptionNetPay = 3442
        CaptionNonCashBenefits = 3434
        CaptionPayPeriod = 3431
        CaptionPPIP = 3435
        CaptionRate = 3436
        CaptionVacPay = 3437
    End Enum

    ''' <summary>
    ''' This enumeration has a single member, 5841.
    ''' </summary>
    Public Enum rptGeneralLedgerReport
        lblBalanceAsAt = 5841
    End Enum

    ''' <summary>
    ''' This enumeration has eight members: 5021 to 5028 without 5025, plus UnitValue at 5320. Type
    ''' is bracketed because it is a keyword.
    ''' </summary>
    Public Enum rptInventory
        ChangeInAmount = 5027
        ChangeInQuantity = 5023
        EndAmount = 5028
        EndQuantity = 5024
        Grade = 5021
        NumberSign = 5026
        [Type] = 5022
        UnitValue = 5320
    End Enum

    ''' <summary>
    ''' This enumeration has eleven members: 5040 to 5046, 5050, and 5058 to 5060. The bracketed
    ''' type member escapes the keyword.
    ''' </summary>
    Public Enum rptRetainedEarnings
        automatic = 5041
        curEarnColTitle = 5058
        GrandTotal = 5050
        posted = 5040
        prevAdvColTitle = 5059
        prevDrawColTitle = 5060
        reportName = 5043
        titlePart = 5042
        transDate = 5045
        [type] = 5044
        virtualDescPart = 5046
    End Enum

    ''' <summary>
    ''' The numbers in the three Code names do not give their values in order: Code9936 is 5461,
    ''' while Code9937 and Code9938 are 5322 and 5323.
    ''' </summary>
    Public Enum rptT1163
        Add = 5288
        AllowableExpensesTitle = 5267
        AmountTitle = 5271
        Code9936 = 5461
        Code9937 = 5322
        Code9938 = 5323
        CodeTitle = 5269
        CommoditySalesExpenseTitle = 5266
        CommoditySalesIncomeTitle = 5247
        ExpenseTitle = 5251
        ExpenseTotalText = 5262
        IncomeTitle = 5250
        IncomeTotalText = 5261
        LineTitle = 5270
        Minus = 5280
        MinusSmall = 5283
        NonAllowableExpensesTitle = 5268
        OtherFarmingIncomeTitle = 5248
        Subtotal = 5286
        SubTotalA = 5272
        SubTotalB = 5273
        SubTotalC = 5274
        SubTotalD = 5275
        SubTotalE = 5276
        SumIEAdjustment1175 = 5298
        SumIEAfterAdjA = 5295
        SumIEAfterAdjB = 5297
        SumIEEnterAmount141 = 5301
        SumIEGrossFarmingIncome = 5279
        SumIELine9959 = 5284
        SumIELine9968 = 5285
        SumIEMandatoryInventoryAdjustment = 5290
        SumIEMinusExpenses = 5281
        SumIENetFarmingIncomeOrLoss = 5299
        SumIENetIncomeBeforeAdj = 5282
        SumIENetIncomeOrLoss = 5294
        SumIEOptionalInventoryAdjustment = 5289
        SumIEOr = 5296
        SumIEOtherDeductions = 5287
        SumIEPartnershipInfo = 5292
        SumIESeeNoteBelow = 5300
        SumIEYourShare = 5293
        SummaryOfExpenseTitle = 5258
        SummaryOfIncomeAndExpenseTitle = 5278
        SummaryOfIncomeTitle = 5249
        T1163Ttitle = 5277
        Total = 5291
        TotalA = 5259
        TotalB = 5260
        TotalC = 5263
        TotalD = 5264
        TotalE = 5265
    End Enum

    ''' <summary>
    ''' This enumeration has six members, filling 5441 to 5446.
    ''' </summary>
    Public Enum rptT2042
        GrossIncomeTitle = 5441
        MandInvAdjCurrent = 5445
        NetIncomeBeforeAdjustments = 5443
        NetIncomeTitle = 5446
        OptInvAdjCurrent = 5444
        TotalFarmExpensesTitle = 5442
    End Enum

    ''' <summary>
    ''' This enumeration has ten members: 3504 to 3510 and 3527 to 3529.
    ''' </summary>
    Public Enum rptWCBRemit
        CaptionChequeDate = 3507
        CaptionChequeNum = 3505
        CaptionEmployeeName = 3504
        CaptionGrossPay = 3529
        CaptionWCBAmount = 3508
        CaptionWCBEligiblePay = 3509
        CaptionWCBMax = 3528
        CaptionWCBRate = 3506
        CaptionWCBYTD = 3527
        Title = 3510
    End Enum

#End Region

End Class

End Namespace
