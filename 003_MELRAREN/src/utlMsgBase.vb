''' <summary>
''' Groups Integer constants into nested Friend enums, one enum per subject, form, report or kind of
''' message, so that callers can name a text as utlMsgBase.Group.Member instead of writing a bare
''' number. Almost every member has an explicit value, so its number stays fixed when lines are
''' added, removed or reordered. The few members without a value sit at the ends of some enums, and
''' each takes one more than the member above it. The class has no state, no methods and no required
''' order of use: code reads a member and uses its Integer value. Each enum is its own scope, so the
''' same member name in two enums never clashes, but naming the wrong enum still compiles and gives
''' another number.
''' </summary>
Friend Class utlMsgBase

    ''' <summary>
    ''' Every member here has its own literal, so adding, deleting or reordering lines leaves the
    ''' other numbers unchanged; only a member written without a value would depend on its
    ''' neighbour. Each literal must fit the enum's Integer type, from -2147483648 to 2147483647,
    ''' and the compiler checks this, so negative and positive keys mix freely.
    ''' </summary>
    Friend Enum AccountantSync
        ErPaymentCantApplyToReversedReceivable = -649605479
        ErReceivableOverPaid = 1342467716
        ErPayableOverPaid = -1348878548
        ErPaymentCantApplyToReversedPayable = -472107561
        ErDataFileNotAccountantsCopy = 1092675363
        ErDataFileNotLinked = 1533216016
        ErDataFileException = -231355851
        ErFileNotFound = -1229946923
        ErInvalidZip = 269690064
        NoChangesWereMade = -1370613741
        ErDividerDateAccountant = 1273659847
        ErDividerDateClient = 1053664252
        ErCantReverseClient = 774354021
        ErCantReverseAccountant = 908001098
        ErCantEditAccountant = -876325452
        ErCantEditClient = -1951850291
        ''' <summary>
        ''' MainMenuTitleAccountant and MainMenuTitleClient are chosen by name. Their values,
        ''' -805591927 and 1864444804, have no fixed offset, so code cannot turn one variant into
        ''' the other by arithmetic and has to name each, for example in a Select Case.
        ''' </summary>
        MainMenuTitleAccountant = -805591927
        MainMenuTitleClient = 1864444804
        ErDataFileExceptionClient = -377524102
        FileExistsCantOverwrite = -1444708982
        ErDataFileExceptionExportClient = -751587860
        RptError = 567536249
        ErReversedPayableHasPayment = 880964524
        ErReversedReceivableHasPayment = -1611723908
        ErAcountantsVersionHigherThanLocal = 137926151
    End Enum

    ''' <summary>
    ''' ConfirmDelete is declared here and also in Common, Contacts, Enterprise and several form
    ''' enums, each with its own number. A caller writes utlMsgBase.Accounts.ConfirmDelete, so the
    ''' names never clash, but naming the wrong enum still compiles and yields a different value.
    ''' </summary>
    Friend Enum Accounts
        MandatorySuffix = -838262598
        CantDeleteMandatoryAccounts = 764345196
        ConfirmDeleteAllSubs = 192795305
        DeleteSubAccountsInUseError = 1887290107
        AccountListColumnHeaderAcctNo = -1291217428
        AccountListColumnHeaderDescription = -309989542
        AccountListColumnHeaderBalance = -699269104
        ErAcAcctdup = -1942010771
        ErAcAcctnotfnd = -1563630379
        ErAcAcctrange = 1006007507
        ErAcDescbad = -903631249
        ErAcNocacreated = -726297300
        ErAcNocasel = 924496368
        ErAcNotpostable = -693340518
        ErAcSubsillegal = 190138158
        ErAcTypebad = -1729030806
        ErCdAcctbad = 973594986
        ErCdCustbad = 1454245886
        ErCdSuppbad = -2050412159
        AccountListColumnHeaderCategory = 927206312
        ''' <summary>
        ''' SelectCaption1a and SelectCaption1b are neither adjacent in the list nor close in value
        ''' (-581205356 and 984878585). Both are explicit, so moving either line changes nothing,
        ''' and neither can be reached from the other by adding an offset.
        ''' </summary>
        SelectCaption1a = -581205356
        SelectMessage1 = 1322289058
        SelectCaption2 = 215781324
        SelectMessage2 = 1322289061
        SelectCaption1b = 984878585
        ErSelectPostable = -1228869963
        WarnAutoInv = -507341106
        ConfirmDelete = 529863155
        ErAcInvAdAcNotExist = -1553406931
        ErAcNotPPA = -470800843
        EditCaptionPersonalDraw = 1010813680
        EditCaptionPersonalAdvance = -1974745316
        OpeningBalancesColumnHeaderAcctNo = 2012160486
        OpeningBalancesColumnHeaderBalance = 312055574
        OpeningBalancesColumnHeaderDescription = -1727449228
        OpeningBalancesColumnHeaderQuantity = -1040792109
        OpeningBalancesInBalance = -1525903866
        OpeningBalancesNotInBalance = -1873293587
        OpeningBalancesNotBalanced = 2125705318
        EditFormCaptionEdit = -1054688672
        EditFormCaptionAdd = -871123107
        EntSplitColHeader = 266544058
        WarnUnitChange = -1019298574
        ErCdNegativeCreditLimit = 1392075439
        ConfirmDeleteDep = -180667552
        PersonalAccountRequired = -134089802
        PrimaryForSubNotPrimary = 1064195232
        PrimaryForSubNotfound = -281643190
        ErAcInvAdAcShouldNotBeSet = 180593744
        ConfirmAddAccountHeader = 1878162713
        ConfirmAddAccountTotal = -1419972528
        ConfirmAddAccountDetail = 258372467
        ConfirmAddAccountPrimary = -1736655276
        ConfirmAddAccountSub = -498660900
        ErAcRenumberAccountExists = 200656850
        ErAcRenumberWrongCategory = 1622048512
        ErAcRenumberWrongClass = 1104697236
        ErAcRenumberWrongSubParentType = -802577494
        ErAcRenumberNoParent = 1903762640
        ErAcRenumberParentWrongClass = 1135499032
        AccountIncomeExpenseNoT1163 = -856853976
        AccountIncomeExpenseNoT2042 = 568067559
        AccountIncomeExpenseNoEnterprises = -21770839
        ChartOfAccountsLink = 413993723
    End Enum

    ''' <summary>
    ''' A variable of this type that is never assigned holds 0. The only member is -197483179, so
    ''' Enum.IsDefined returns False for such a variable and ToString gives the digits "0" instead
    ''' of a member name; it has to be set before use.
    ''' </summary>
    Friend Enum AgriStability
        TypeDescriptionAndCodeMustBeUnique = -197483179
    End Enum

    ''' <summary>
    ''' Enum.ToString returns the member name. Any code that writes these names out or reads them
    ''' back with Enum.Parse therefore depends on their exact spelling, including the XML and HTTP
    ''' prefixes, while code that stores the numbers is unaffected by a rename.
    ''' </summary>
    Friend Enum AnalystAppImport
        AppImportErrorUsernamePassword = -329863913
        AppImportErrorNotActivated = -1337179300
        AppImportErrorNoEmailRegistered = 692633183
        CastError = 1852023167
        ImportResults = 1230625369
        OtherError = -2085684092
        XMLParseError = -516345746
        XMLSchemaError = 1063327208
        XMLWrongRoot = -333122178
        HTTPError = -1015352062
        NoDataUploadedEver = -162983475
    End Enum

    Friend Enum AppUtility
        ''' <summary>
        ''' ErHelpNotFound, declared next without a value, takes 1118466865, one more than this
        ''' member. Changing this literal moves that member too, and deleting this line would leave
        ''' ErHelpNotFound first in the enum and give it 0.
        ''' </summary>
        ErAnalyst2012NotFound = 1118466864
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        ErHelpNotFound
    End Enum

    ''' <summary>
    ''' Inside utlMsgBase the simple name Application resolves to this nested enum ahead of any
    ''' imported type with that name. Code written inside the class that means a framework
    ''' Application class has to qualify it with its namespace.
    ''' </summary>
    Friend Enum Application
        Title = 501520436
        ConfirmationTitle = 273180635
        ErInvalidSerNo = 997737927
        ErDBOver50Transactions = -601721863
        ErPdfManualMissing = 1110573247
        ErPdfManualErrorLaunching = -448764344
        ActivationSuccess = -739511361
        OnlineActivationFailed = -418097168
        NotANumber = 387224503
        NumberOutsideLimits = 1614547174
        PleaseCall = 321262376
        PleaseCallFeature = -1530113834
        TitleBeta = -420061054
    End Enum

    ''' <summary>
    ''' Enum.GetValues sorts by unsigned bit pattern, so negatives follow positives. For this enum
    ''' it returns BudgetAmountRequired (1176277627), CopyBudgetValue (1417269844),
    ''' SetupNewFiscalYear (-1143662123), StartFresh (-363150683) and CopyActualValue (-25795189),
    ''' which is not the declared order.
    ''' </summary>
    Friend Enum Budget
        BudgetAmountRequired = 1176277627
        SetupNewFiscalYear = -1143662123
        CopyBudgetValue = 1417269844
        CopyActualValue = -25795189
        StartFresh = -363150683
    End Enum

    ''' <summary>
    ''' ErBuGSTRateInvalid (-221763277) and ErBuPSTRateInvalid (-1200506468) differ only in part of
    ''' their names. If a caller builds the name from a tax code and parses it with Enum.Parse, any
    ''' code not spelled exactly as here raises an exception rather than returning a member.
    ''' </summary>
    Friend Enum Business
        ErBuConame = -164465721
        ErEnName = -2027123705
        ErEnSplitBad = -1316125975
        EnterpriseEditMessageAdd = -313997541
        EnterpriseEditMessageEdit = -791925056
        ErBuGSTRateInvalid = -221763277
        ErBuPSTRateInvalid = -1200506468
        EnterpriseColumnHeader = 1744664882
        EntEditFormHeaderEdit = -1176842384
        EntEditFormHeaderAdd = -1256634189
        ErEnZeroPercentEnterpise = 1247865518
    End Enum

    ''' <summary>
    ''' Unsalvageable here (313683740) is a separate value from frmCaisCrop.btnUnsalvageable
    ''' (-1686168177). The two names look related, but each has to be reached through its own enum.
    ''' </summary>
    Friend Enum CAIS
        Unsalvageable = 313683740
    End Enum

    ''' <summary>
    ''' Enum.GetValues returns ErCRAFileNotFound (367394272) before ErCRAVersionNotFound
    ''' (-1012104016), because it orders by unsigned value and the negative one counts as larger.
    ''' </summary>
    Friend Enum CRA
        ErCRAVersionNotFound = -1012104016
        ErCRAFileNotFound = 367394272
    End Enum

    ''' <summary>
    ''' Members such as CAAddValidation101GT50Bus (-1661980459) and CAAddValidation101LTE50Bus
    ''' (-1778714209) differ only in part of the name, and their values follow no pattern. Each case
    ''' has to name its member, since none can be derived from another.
    ''' </summary>
    Friend Enum CapitalAssets
        ErCaDate = -1776480864
        ErCaDelact = -307428475
        ErCaDesc = -2018399917
        ErCaNoassets = 849071122
        ErCaPurchnotfiscal = 894846025
        ErCaSplit101 = -1264560264
        ErCaSplitamt = -745931178
        ErCaSplitsold = 1468029862
        ErCaOriginalCostNegative = 999400891
        ErCCAClassdup = -692571936
        ErCCAClassno = 1975682744
        ErCCADelact = 1249365038
        ErCCAMaxucc = -655514802
        ErCCANo101Class = 1272626930
        ErCCAUserrate = -19515556
        DeleteConfirm = -831766972
        CAEditCaptionTransOrgCost = -191038054
        CAEditCaptionTransAdjCost = -1720292119
        CAEditCaptionTransGSTPaid = 431843597
        CAAddValidation101 = -813128541
        CAAddValidation101GT50Bus = -1661980459
        CAAddValidation101LTE50Bus = -1778714209
        CAAddValidation101GTE90Bus = -1713471120
        CAAddValidation101LT90Bus = -1661665668
        CAAddValidationLTE50Bus = 1717469951
        CAEditCaptionTransPSTPaid = 432546144
        CAAddValidationQc10LT50Bus = 136782201
        CAAddValidationQc68LT10Bus = 1294582832
        CAAddValidationQc68LT90Bus = -1612579064
        CAAddValidationQc101LT90Bus = 2059398692
        CAAddValidationQc101GTE90BusPST = 450733689
        DepToolErNoAssets = -1338057197
        DepToolErNoAssetLife = -142569368
        ErCCAConfirmSameAccounts = 2029210011
        ErCaBusPercent = 107071405
        ErCaAlreadySold = 1612356514
        CASetupColumnHeaderAssetName = -890560018
        CASetupColumnHeaderClass = 1744776189
        ErCaBusPercentPersDraw = -1855177663
        ErCCABookValueAccountRequired = 1299582767
        ErCCAAccumulatedDepreciationAccountRequired = 1492105614
        ErCCAVerify = -529135320
        ErCaUseAcceleratedInvestmentIncentiveInvalidForPurchaseDate = 987679339
    End Enum

    ''' <summary>
    ''' Enum.GetValues returns SchemaTitle (99052274), then SchemaError (1981236554), then
    ''' SchemaWarning (-1822503120), because the negative value sorts as the largest unsigned one.
    ''' Code that lists the members this way gets them in a different order from the declaration.
    ''' </summary>
    Friend Enum Cloud
        SchemaError = 1981236554
        SchemaTitle = 99052274
        SchemaWarning = -1822503120
    End Enum

    ''' <summary>
    ''' DescriptionRequired here (-1052632670) and T1163T2042.DescriptionRequired (786617780) share
    ''' a name but not a value. Converting one to Integer and comparing it with the other never
    ''' matches, so the right enum has to be used from the start.
    ''' </summary>
    Friend Enum Commodities
        DescriptionMustBeUnique = -1375675416
        DescriptionRequired = -1052632670
        ConfirmMerge = 76743337
        OverAllocated = 177646554
        InventoryNotExactlyAllocated = 1677687743
        SignsMustMatch = -854107437
    End Enum

    ''' <summary>
    ''' The blank lines inside this enum only group members for reading. Each member has its own
    ''' literal, so the groups can be moved or split without changing any number.
    ''' </summary>
    Friend Enum Common
        btnRecap = 104610256
        WindowsDefaultPrinter = 1873446565
        ErDateNotInFiscal = 1448826112
        ErGenDate = -1933856994
        ErGenPassword = -1567748293
        ErGenPercent = -165826629
        MessageQuit = -1403276111
        ErDeleteFailed = -233667678
        ConfirmDelete = 1521279602
        ConfirmDeleteRow = 1448661006
        PasswordCaption = 1217407524
        About = 1272807496
        Main = 240779858
        CloseForm1 = 1542780366
        ErPrintSetupIncomplete = -894508324
        ControlNumberInvalid = 827751672
        ErRequiredField = -1515912925
        NotAvailable = 884122975
        PrintQueueStatusString = 1403963286
        ErSelectBeforePrint = 1239645122
        ErSelectBeforePreview = -1495196681
        C1CalendarClear = 186483494
        C1CalendarToday = 860156610
        SaveChanges = -524374597
        SaveChangesTitle = 1879912311
        ButtonBrowse = 1554355799
        ButtonImport = 1944376462
        ButtonYes = 254291670
        ButtonNo = 316799156
        ButtonCancel = -227292745
        ButtonClose = -78056245
        LabelSearch = -2033062449
        LabelTotals = 2141405732

        ErDateLastRemit = 1133710617
        ButtonSave = -952164610
        ButtonRecord = -1517763810
        ButtonDontSave = 1302991209
        ButtonAbort = -1982751341
        ButtonRetry = -487799279
        ButtonIgnore = 485945269
        ButtonOK = 1882883125
        ButtonAdd = -1795630370
        ButtonSelect = 263129441

        ButtonDelete = -637737872
        ButtonEdit = -1348542515
        ButtonBack = -1375393776
        ButtonNext = -1341635938
        ButtonFinish = 534297296
        ButtonHelp = 473015272
        ButtonAll = 2143106574
        ButtonGenerate = -1127973680
        ButtonMerge = -862097563
        ButtonPrint = -1471872610
        Unallocated = 911125665
        Memo = -1728588735
        ''' <summary>
        ''' The brackets let Type be declared as a member name, but they are not part of the name.
        ''' ToString therefore gives "Type", and Enum.Parse needs "Type" rather than "[Type]".
        ''' </summary>
        [Type] = 1827324323
        Category = 633712771

        CheckboxIsActive = -1493646792

        FiscalYear = 1996995240
        EnterprisesColon = -1922322944
        AccountingMethodColon = -1405557638
        Method = 1775503762

        FiscalYearColon = -1956501885
        Income = -1472797024
        Expenses = -1501612298
        Amount = -340134241
        NetIncome = -1163580401
        OfWord = 1673450466
        ErDateNotInAnyFiscal = -1895979606

        CustomerColon = -1617720646
        SupplierColon = 421067530

        ButtonView = -1906544130
        ButtonExport = 490773061
        ButtonApplyChanges = -476854270
        ButtonDiscardChanges = -164264924

        ConfirmDiscardChanges = 67753402
        DateFrom = -1515507531
        DateTo = -452882250
        DontShowThisAgain = -1711427925
        Account = 217581358
        Actual = -386923691
        ''' <summary>
        ''' This member shares its name with the Budget enum declared earlier in utlMsgBase. Other
        ''' code tells the two apart as Common.Budget and utlMsgBase.Budget; within Common the
        ''' simple name Budget means this member.
        ''' </summary>
        Budget = 599649066
        Difference = -1010105200
        Notes = -1337958380
    End Enum

    ''' <summary>
    ''' None of the three members is 0, so a variable of this type left at its default names no
    ''' member. ErCashFlowDoesNotExist keeps its own literal, so the comment line before it has no
    ''' effect on numbering.
    ''' </summary>
    Friend Enum ManagementTools
        ErCsNoRow = -134332972
        ProdZeroUnits = 530468632
        'Cash Flow
        ErCashFlowDoesNotExist = 1299815157
    End Enum

    ''' <summary>
    ''' AR and AP are only two apart (-876471296 and -876471294). A member without a value added
    ''' right after AR would take -876471295, and one added after AP would take -876471293, so any
    ''' such insertion ties the new number to its neighbour rather than to a chosen key.
    ''' </summary>
    Friend Enum Contacts
        GridHeaderName = 429324785
        SelectCaptionPersonal = -262605473
        EditCaption = 1915015611
        AddCaption = 1236813644
        ConfirmDelete = -948539158
        AR = -876471296
        AP = -876471294
        SelectCaptionCustomers = -1556119880
        SelectCaptionSuppliers = 1867987240
        NameRequired = -1748356657
        DuplicateName = -758066359
        ChequeDisplayNameRequired = -890953888
        ConfirmMerge = 1885727199
        GridHeaderARBalance = 1123789915
        GridHeaderAPBalance = 1123722265
    End Enum

    ''' <summary>
    ''' ResultSuccess, ResultFail and ResultSuccessReport have unrelated values, so the outcome
    ''' cannot select its member by arithmetic on a flag; the caller has to name the member for each
    ''' case.
    ''' </summary>
    Friend Enum Conversion
        ErChooseValidSource = -2006065377
        ErDestFileExists = 1842907945
        ErInvalidYearEndMode = -30448285
        ResultSuccess = -807871852
        ResultFail = -2146453863
        ResultSuccessReport = -1983879578
    End Enum

    ''' <summary>
    ''' The blank lines and the comment only group the members. Every member is explicit, so
    ''' inserting a new key anywhere in this list does not renumber the rest.
    ''' </summary>
    Friend Enum Database
        ErDbCorrupt = 1463981043
        ErReBknotinzip = 725940443
        ErDbBkpFailed = 622498614
        ErDbBkpExists = 2135064687
        ErDbBkpComplete = -156581036
        ErDbOk = -1656013584
        ErEmpAdvNotBal = -1480382563
        ErEmpVacNotBal = 2023438380
        SnapshotDialogSave = 894771642
        SnapshotDialogRevert = 376404457
        SnapshotDialogRevert2 = -510052337
        SnapshotDialogSave2 = -308160972

        ErDbRestComplete = -879620557
        ErDbRestExists = 1566861412
        SaveDatabase = 13447191
        DbSaveAsFaild = -724547624
        ConfirmOverwrite = -1217408026

        'Accountant Snapshot
        SnapshotIsSaved = 1833432654
        ''' <summary>
        ''' VB names are case-insensitive, so SnapShotFailed and a would-be SnapshotFailed are one
        ''' identifier. Adding a member spelled that way here would be a duplicate and fail to
        ''' compile, while ToString keeps the capital S as declared.
        ''' </summary>
        SnapShotFailed = -218409554
        CreateNew = 928659455
        ConvertToLatest = 350892372
        TitleExportDatabase = 1796907340

        DefaultCDVolumeLabel = 1673407217

        ErrorOpeningFMProDb = 1138400455

        ErCannotOverwrite = -191935352 'Database save as: Accountant copy already exists.
        ErFileAlreadyOpen = -622537074
        ErFileNotFound = 201678145
        ErDbBkpCannotOverwriteActiveFile = -1567096257
        ErReBkinvalidzip = 1314631424
        ErDbRestDirNoLongerExists = -1687090359
        ErDbRestNoFilesFound = -967137762
        ErDbBkpDestDirNoLongerExists = 25194896
        ErDbRestDirReadOnly = 297414763

        AlreadyInTransaction = -873273854

        FileDoesNotExist = 590784640
        UserCancelled = -1326325655
        VersionTooRecent = -1347500638
        UpgradeError = -358550897
        ErrorOpeningDatabase = 405441868

        T1163CodeMissing = -944220325
        T2042CodeMissing = -250901476
        ModeClientCopy = 1951889530
        ModeAccountantCopy = 1836746627

        ErRebuildFailed = 1788769802

        SaveAsSameFile = -781767338

        SnapshotCantOpen = 782106687
        SnapshotDividerDateOnClientOff = -1247235123
        SnapshotDividerDateOffClientOn = -1042548483
        SnapshotDividerDateDifferent = 658178891
        SnapshotAccountantsIDDifferent = 551984530
        SnapshotVersionIsDifferent = -132711114

        ''' <summary>
        ''' btnWhatsNew also appears in frmAnalystAdvertisement with another value (-2067435773
        ''' there, 70157586 here), so the key a caller gets depends on which enum it names.
        ''' </summary>
        btnWhatsNew = 70157586

    End Enum

    ''' <summary>
    ''' UniqueUsedByAnotherRecord (591887139) and UniqueUsedByAnotherRecordMulti (1120009984) are
    ''' unrelated numbers. The Multi variant has to be chosen explicitly, because there is no offset
    ''' between the two forms.
    ''' </summary>
    Friend Enum DatagenNew
        StringTooLargeForField = 1183093767
        UsedByAnotherTable = -505307653
        RecordToDeleteDoesNotExist = -1498521962
        ForeignRecordMissing = 888933933
        NotWithinEnumLimits = -1443298289
        ForeignKeyRequired = 1067296858
        DateTooLow = -336118012
        StringTooSmallForField = -474765871
        NumericValueInvalid = -272612277
        DecimalsInvalid = 112174595
        GuidValueInvalid = -1175107497
        AccountWrongClassCode = 7373719
        AccountWrongTypeCode = 1296435713
        AccountWrongIllegalManadatory = 1362144114
        BusinessRuleValueInvalid = -2010531468
        UniqueUsedByAnotherRecord = 591887139
        UniqueUsedByAnotherRecordMulti = 1120009984
    End Enum

    ''' <summary>
    ''' Enum.GetValues orders these as ChqNetPay (1831846559), ChqTotal (-1975351354),
    ''' AccruedAdvances (-1089427868) and AccruedVac (-775345483), since it sorts by unsigned value.
    ''' Any list built that way differs from the declaration.
    ''' </summary>
    Friend Enum Disbursements
        ChqTotal = -1975351354
        ChqNetPay = 1831846559
        AccruedVac = -775345483
        AccruedAdvances = -1089427868
    End Enum

    ''' <summary>
    ''' None of the six members is 0, so a variable of this type left at its default matches no
    ''' member and Enum.IsDefined returns False for it. A member has to be assigned before the value
    ''' is used.
    ''' </summary>
    Friend Enum Eagle
        NoEmail = -1353043839
        UserDoesNotExist = 2140344794
        Export = -183016326
        UploadSuccessful = 1329611527
        UserAlreadyUploaded = -436392971
        UnexpectedError = -321454499
    End Enum

    ''' <summary>
    ''' Enum.GetValues returns ConfirmDeleteHasSplits (381985295), ConfirmDelete (999340816),
    ''' EnterpriseDescriptionMustBeUnique (1615720439) and ConfirmMerge (1702188633). All four are
    ''' positive, so this is plain ascending order, and it differs from the declared one.
    ''' </summary>
    Friend Enum Enterprise
        ConfirmDelete = 999340816
        ConfirmMerge = 1702188633
        EnterpriseDescriptionMustBeUnique = 1615720439
        ConfirmDeleteHasSplits = 381985295
    End Enum

    ''' <summary>
    ''' GridDecimalBad (-459420271) and GridDecimalInvalid (37690959) differ by one word and in
    ''' sign, and neither can stand in for the other. The blank line before End Enum has no effect
    ''' on values.
    ''' </summary>
    Friend Enum Errors
        GridDecimalBad = -459420271
        GridDecimalInvalid = 37690959
        FilenameBadCharacters = -2047202707
        PrevFiscalYearUndefined = -307026541
        FiscalQuarterUndefined = 873074025

    End Enum

    Friend Enum Exceptions
        ' Exceptions do require Message text for Logging, but do not require grammar checking or translation.
        Unexpected = -242597669

        ''' <summary>
        ''' InitializeForm and Language keep explicit values, so the blank lines and the comment
        ''' earlier in this enum change no numbers. A member added after Language without a value
        ''' would take 1034784333.
        ''' </summary>
        InitializeForm = -1092695134
        Language = 1034784332

    End Enum

    ''' <summary>
    ''' ExpComplete (-1879530926) and ExpCompleteLong (983156776) are separate members. Switching
    ''' between the short and long wording means naming the other member, not adjusting a value.
    ''' </summary>
    Friend Enum Export
        ExpBalances = -65042604
        ExpTransactions = -261392896
        ExpComplete = -1879530926
        ExpCancelled = -322664744
        ExpSummaryMessage = 1851967654
        ExpNotAllFMAcctsMapped = -250893805
        DrillExportFolderCopy = 1056727796
        DrillExportFolderDelete = 1387132362
        DrillExportConnect = 1509419035
        DrillExportFolder = 824695071
        ExpEnterpriseAll = -90648937
        ExpFileDialogTitle = 1386218301
        ExpErrorCreatingFile = 42126764
        ExpCompleteLong = 983156776
        ConfirmOverwrite = 1998423411
        DrillExportInsert = -2044834608
    End Enum

    ''' <summary>
    ''' Enum members can only hold integral values, so these members are numbers. They are not the
    ''' dialog filter or file-spec strings themselves, and no such text can be read from them
    ''' directly.
    ''' </summary>
    Friend Enum Extensions
        AGACCDialogFilter = -252849693
        AGEXBACKUPDialogFilter = 1142995161
        AGACCBACKUPDialogFilter = -97345695
        FileSpecDatabase = 128088430
        FileSpecBoth = 866905808
        AGEXDialogFilter = 113433891
    End Enum

    ''' <summary>
    ''' The numbers in names such as Err1VersionRequired and Err16SoftwareUpToDate are not the
    ''' members' values; Err1VersionRequired is -129959046. A numeric code 1 converted to this enum
    ''' therefore names no member, and each code needs an explicit mapping, such as a Select Case.
    ''' </summary>
    Friend Enum SYTATOWebServiceActivation
        GeneralServiceFailure = -288654634
        Err1VersionRequired = -129959046
        Err2SerialRequired = -413277537
        Err3EmailRequired = -175833132
        Err4UserTypeInvalid = -125505892
        Err5VerionFormatBad = 1367034314
        Err6ServiceUnavailable = -1413708679
        Err7SerialNotFound = 554873972
        Err8SerialNumberDuplicate = -589921428
        Err9SerialAlreadyActivated = 472011642
        Err10NoAccessToPayroll = 1471249592
        Err11EmailHasNoServicePlan = 1905074597
        Err12EmailFormatBad = -152843513
        Err13SoftwareUpToDate = -1216863917
        Err14ScreenKeyInvalid = -1271932937
        Err15Nohelp = 2027718308
        Err16SoftwareUpToDate = 207675792
    End Enum

    ''' <summary>
    ''' RecordTypeHarvest, RecordTypeSale and RecordTypeAdjustment have unrelated values, so a
    ''' record type has to be mapped to its member by name. ActionImport here (-1937883257) is also
    ''' a different key from OFX.ActionImport (1660699418).
    ''' </summary>
    Friend Enum FMPro
        ErVersionTooOld = -1220478774
        RecordTypeHarvest = -735447970
        RecordTypeSale = -1338371182
        RecordTypeAdjustment = 611292350
        ActionImport = -1937883257
        ErRequiredCropAccount = 525824125
        ErRequiredDeductionAccount = -2086661668
        ErRequiredRebateAccount = 117101060
        ErRequiredAdjustmentAccount = -780559336
        ErRequiredCustomer = 912538814
        ErRequiredDates = -1119038171
        DescriptionAdjustment = -1174943515
        OpenDialogTitle = -942324746
        OpenDialogFilter = -2034799214
    End Enum

    ''' <summary>
    ''' This enum has a member with its own name; FairMarketValue.FairMarketValue is 451680128.
    ''' Enum.GetValues lists FairMarketValue, CopyLastYears (1441070114), SetupNewYear (-1743310307)
    ''' and StartFresh (-1329226305) in that order, because it sorts by unsigned value.
    ''' </summary>
    Friend Enum FairMarketValue
        FairMarketValue = 451680128
        SetupNewYear = -1743310307
        CopyLastYears = 1441070114
        StartFresh = -1329226305
    End Enum

    ''' <summary>
    ''' The Outstanding1, 2 and 3 members carry their counts only in their names. Their values (for
    ''' example -941619448, 106144099 and 81578046) have no common step, so a count cannot be added
    ''' to a base member and has to be mapped to its member explicitly.
    ''' </summary>
    Friend Enum FiscalYears
        Outstanding1RemitAccountantsCopy = -941619448
        Outstanding2RemitAccountantsCopy = 106144099
        Outstanding3RemitAccountantsCopy = 81578046
        Outstanding1RemitNewFiscal = -959001932
        Outstanding2RemitNewFiscal = 751804217
        Outstanding3RemitNewFiscal = -96216898
        OutstandingRemitPayrollWord = -900666286

        DateOutsideFiscalYears = -1028837217
        NoFiscalYearsDefined = 523005946
        DateOutsideCurrentFiscal = 472417670
        DateOutsideOriginalFiscalQuickEdit = 1970559371
        TransactionFiscalConfirmation = 168709673
        DividerDateLastFiscalYearEndDate = 2051284001

        FirstFiscalMessage = -321545521
        TransactionFirstFiscalConfirmation = -1543613181
        TransactionFiscalConfirmationButtonText = -842481436
    End Enum

    ''' <summary>
    ''' Neither member is 0, so a variable of this type left at its default is no member.
    ''' NoDetailsMessage and DetailsMessage are chosen by name, because their values (-155423797 and
    ''' 1641154704) share no offset.
    ''' </summary>
    Friend Enum InventoryWizard
        NoDetailsMessage = -155423797
        DetailsMessage = 1641154704
    End Enum

    ''' <summary>
    ''' BusinessInfoRequired, EmployeeInfoRequired, NoEmployeesSelected and AccountNumberRequired
    ''' also appear in RL1Info with other values, for example -726583147 here against 975839008
    ''' there. The slip type decides which enum a caller has to name.
    ''' </summary>
    Friend Enum T4Info
        InvalidSin = -314213339
        NoEmployeesSelected = -1696707175
        BusinessInfoRequired = -726583147
        EmployeeInfoRequired = 70619593
        AccountNumberRequired = 1380425407
        RepresentativeFilingRequired = -585078067
        InvalidRepresentativeID = 1704227379
        InvalidRepresentativeBN = 185197594
        InvalidRepresentativeBN15 = 2125729452
        DuplicateRepresentativeNumber = 633277007
    End Enum

    ''' <summary>
    ''' The member order differs from T4Info, which has no effect because every value is explicit.
    ''' Matching members across the two enums has to be done by name, never by position or number.
    ''' </summary>
    Friend Enum RL1Info
        BusinessInfoRequired = 975839008
        EmployeeInfoRequired = -120115050
        NoEmployeesSelected = -833608184
        RL1NumberXMLInvalid = 533140175
        EmployeeInfoRequiredOther = -856396544
        RequiredBoxOSource = -316115135
        RequiredRL1Number = -1521454434
        AccountNumberRequired = -112344134
    End Enum

    ''' <summary>
    ''' ErGradeTransferSameGrade here (-1528577306) is distinct from
    ''' frmInventoryAdjustment.ErTransferSameGrade, which takes 1044225369 as the second member
    ''' without a value after lblTransNo. The two are not interchangeable.
    ''' </summary>
    Friend Enum Inventory
        ErValueRequired = 1001591973
        ErGradeTransfer = -279284203
        ErGradeTransferSameGrade = -1528577306
    End Enum

    'Message enum for sync log messages
    Friend Enum SyncronizationLog
        ''' <summary>
        ''' Added and Updated members for the same kind of record have unrelated values, for example
        ''' AddedCapitalAsset 738041486 and UpdatedCapitalAsset 1319901007. The verb of a log entry
        ''' cannot be switched by arithmetic, so each member of a pair is named on its own.
        ''' </summary>
        AddedAccount = -553413323
        AddedContact = -1922433674
        AddedCapitalAsset = 738041486
        UpdatedCapitalAsset = 1319901007
        AddedTransaction = 1927138550
        AddedMemorizedTransaction = 521900880
        UpdatedMemorizedTransaction = 270733007
        AddedCCASchedule = -39926118
        UpdatedCCASchedule = 558631633
        UpdatedAgristability = 1287132045
        AddedT1163Code = 460458658
        UpdatedT1163Code = 1421848633
        AddedT2042Code = -14103711
        AddedAgriStabilityCommodity = 1094913379
        UpdatedAgriStabilityCommodity = 1372152898
        UpdatedT2042Code = 1896195384
        AddedOptionalMandatoryInventoryAdjustments = 620451919
        UpdatedOptionalMandatoryInventoryAdjustments = -779544762
        ObjectStringTransaction = 1074468158
        UpdatedTransaction = 546944309
        UpdatedAccountantNotes = -539650444
    End Enum

    ''' <summary>
    ''' The only member is -1361086017, so a variable of this type left at 0 is not SystemError, and
    ''' Enum.IsDefined returns False for it.
    ''' </summary>
    Friend Enum SystemMsg
        SystemError = -1361086017
    End Enum

    Friend Enum T1163T2042
        CodeMustBeUnique = -1650875143
        DescriptionRequired = 786617780
        T1163WrongType = -1076247283
        T1163UsedOnIncomeAccount = -507484828
        T1163UsedOnExpenseAccount = 2073092505
    End Enum

    ''' <summary>
    ''' With one member, -1252274745, any other value converted to this type, including the default
    ''' 0, is not defined, and ToString on such a value gives digits rather than a name.
    ''' </summary>
    Friend Enum OptionalMessages
        TransactionAddAsContact = -1252274745
    End Enum

    ''' <summary>
    ''' Every member is explicit, so the blank lines and the comment before RemittanceAlreadyExists
    ''' leave its value at -1781548501. TaxMsgRemittRP and TaxMsgRefundRP are chosen by name, since
    ''' nothing links their numbers.
    ''' </summary>
    Friend Enum Tax
        TaxMsgRemittRP = -1574150720
        TaxMsgRefundRP = 877169235
        ConfirmTax = 1175252238
        TaxTransactionDescription = 1711786206

        MsgPosting = 521930870
        CaptionTax = -1801775196
        CutoffTax = -571535837

        ' Warning message that the current remittance date already has a posted remittance.
        RemittanceAlreadyExists = -1781548501
    End Enum

    ''' <summary>
    ''' Tips members keep fixed literals. If these values are stored as numbers, reordering or
    ''' inserting members leaves the stored numbers valid; storing the names instead would break on
    ''' a rename.
    ''' </summary>
    Friend Enum Tips
        AnalystAppAdvertisement = 930501184
        TipCashChargeNoChange = -1094670607
        TipMultGJ = 1191965956
        TipMultPOS = -1209903463
        TipMultTran = 1916358596
        TipPrDeductionTags = -1855610775
        TipPrEmpQuebecTaxTable = -1459328587
        TipPrRemitCard = -582908112
        TipReverseTransactions = 611342022
        TipUsingFileSaveSnapshot = -659155866
        TipEditTransaction = -549561539
        TipInvDetails = 1177048192
        TipInvQuantity = -905876641
        TipInvTransfer = -1137716717
        TipInvValue = -383365909
        TipTransactionEditOld = -753575250
        TipCommodityDetailEditExpense = -204857729
        TipCommodityDetailEditProduction = -2011116886
        TipAccountCopyOpen = 217013593
        OpBalARorAP = 1060442475
        TipEnableOptionalFeatures = -1271825419
        TipT4PaperLimit = -18432886
        TipRL1PaperLimit = -2013300487
    End Enum

    ''' <summary>
    ''' The blank lines inside this enum do not affect values. Each member has its own literal, so
    ''' the list can be reordered freely.
    ''' </summary>
    Friend Enum ToolTips

        btnViewReceiptImageTT = -903637544
        btnEditTT = -61872848
        btnMemorizeAddTT = 1751453099
        btnMemorizeLoadTT = -1909728942
        btnDescriptionEditTT = 193489102
        btnEditTransactionDetailsTT = 1768881406
        btnEditNotesTT = 1269785179

    End Enum

    ''' <summary>
    ''' ProdUnitIncomePer (948293952) and ProdUnitIncomePerTotal (859937846) are separate keys with
    ''' no offset between them, and the same holds for the expense pair. The Total form has to be
    ''' named, not computed.
    ''' </summary>
    Friend Enum Tools
        ProdUnitIncomePer = 948293952
        ProdUnitExpensePer = -375806207
        ProdUnitNetIncomePer = -2030213243
        ProdUnitExpensePerTotal = -2114726637
        ProdUnitIncomePerTotal = 859937846
        IncomeAccounts = 237404438
        ExpenseAccounts = -408405513
        ReportQuantityTitle = 249031908
    End Enum

    ''' <summary>
    ''' The comment lines and blank lines only group members. Apart from the three members without
    ''' values at the end, each member's literal fixes its number, so inserting an explicit member
    ''' anywhere above ErAccountantCantReverseSale renumbers nothing.
    ''' </summary>
    Friend Enum Transactions
        ErCreditNoteCreateNoSupplier = 1170592590
        ErCreditNoteApplyNoSupplier = -1793714596
        ErCreditNoteWrongSupplier = 1964067062
        ErInvOpBalBad = -1282137646
        ErApOpennotsel = 1306726326
        ErDcDesc = -194921560
        ErDcDocintbal = -775954515
        ErDcGjcreditactive = 237813101
        ErDcGjdebitactive = 1304419968
        ErDcGjinvqtyzero = -647396589
        ErDcGjinvqtyunder = 498764609
        ErDcGjinvamountunder = 865866641
        ErDcGjpaybacct = 2020267171
        ErDcGjqtysgn = -1243356244
        ErDcGjrecvacct = -1139702053
        ErDcGstbad = -1378417976
        ErDcInvqtytot = -1405228409
        ErDcNocust = -857493459
        ErDcNoTaxInPeriod = -238397713
        ErDcNosupp = -649332142
        ErDcTranstypebad = 887866596
        ErNameAddBad = 438415779
        ConfirmMemorizedDelete = -781252162
        ConfirmOverWriteMemorized = 562901636

        TranSelGridHeaderDate = 806416381
        TranSelGridHeaderTransactionType = 1712047273
        TranSelGridHeaderTransactionNo = -57083522
        TranSelGridHeaderDescription = -1367387509
        TranSelGridHeaderAmount = 1280205125

        TranDetEditGridHeaderAccount = -1771895245
        TranDetEditGridHeaderDescription = 1224518652
        TranDetEditGridHeaderQuantity = -471631055
        TranDetEditGridHeaderDebit = -1708091084
        TranDetEditGridHeaderCredit = 1605015823
        TransDetailColumnHeaderType = 542288171

        ConfirmExceedCreditLimit = 2078595401

        ConfirmUseTransNum = -1066063802
        ConfirmInvZeroAdj = 218081979

        lblAcctNo = 1282152347
        lblAcctNoBankTrans = 607610447
        TransDetailSupplier = 1344669682
        TransDetailCustomer = -2060831742

        'Transaction recap grid column headers
        TransRecapColumnHeaderAccount = -77017120
        TransRecapColumnHeaderDesc = 44828856
        TransRecapColumnHeaderQty = -739776617
        TransRecapColumnHeaderLabel = -848755879
        TransRecapColumnHeaderDebit = -1167870319
        TransRecapColumnHeaderCredit = -1090924604

        ErGJOutofBalance = -375683626

        Reverse = 1989073309
        ConfirmReverse = 467139783

        ErAcctNoType = -292222532
        ErNoTransGen = -1274704947

        'transaction screen description
        TrDescOpeningBalance = 923450176

        TransEditTitleReadWrite = -594027962
        TransEditTitleReadOnly = -899837155

        ErBankRecInvalidStatementDate = -364591712
        OpenBalNumber = -361597639
        ErZeroARAP = -679785608

        'edit form permissions
        ErCantEditGST = -1200491076
        ErCantEditOpenBalance = 1091142942
        ErCantEditPayroll = -1304283957
        ErCantEditPayrollRemit = -1038603656
        ErCantEditPST = 1313066089
        ErCantEditReverse = 1818443452
        ErCantFullyEditChargePmt = 2067536891
        'reverse form permissions
        ErCantReverseChargePmt = 2090652613
        ErCantReverseGST = -136274446
        ErCantReverseOpenBalance = 1841892884
        ErCantReversePayrollRemit = -1149019542
        ErCantReversePST = -136274107
        ErCantReverseReverse = -1415560334

        'new messages for 82 release
        ErDcMemNameRequired = -1385766268
        OpenBalAdjustmentAR = -96865838
        OpenBalAdjustmentAP = 1065933576

        ErCantReverseNegativeInventory = 1717802539

        ConfirmReverseHistorical = -621826717
        TransactionEditTitleEdit = -1532670119

        'new messages for 83 release
        TrDescOpeningBalanceAdjustment = 2046617907

        ErOpBalMIxedSign = 1759065156
        ErOpBalOffsetInvalid = 750572292

        ErDcSameBankForTransfer = -952413399

        ErArApSignsDontMatch = -2034514008
        ErCantApplyPaymentToReversedCharge = 2014484489
        ErArApPaymentToLarge = 1189394132

        'new messages for 84 release
        ErGJInvQuantityZeroAmountGTZero = -1452947470
        WarnGJCaptialAsset = 990480900
        ErGJMissingMemo = -56684423
        ErCantReversePurchaseWhenSold = -1467445279
        ErCantFullyEditPurchaseWhenSold = 700886479
        ErCapitalAssetSaleBeforePurchaseDate = -1256039451

        'new in 88
        ErApNopayables = -1518181549
        ErArNopayables = -1743646063

        'new in 201802
        ErCutOffDateRequired = -1958936232
        ErDcMemo = -87258469
        ErDcTotalBad = -1157431312
        ErArApPaidOffSet = 365883433

        'new in 201806
        ErGJInvAmountZeroQuantityGTZero = 1876900690
        ErMultiOverPayment = -782283261

        'new in 201810
        ConfirmFirst101Message = -1099977850
        ConfirmFirst101Yes = 1949487834
        ConfirmFirst101No = 1835341236

        'new in 201903
        ErAccountantCantFullyEditSale = 2025961857
        ''' <summary>
        ''' The three members below follow this one as 1699813868, 1699813869 and 1699813870.
        ''' Changing this literal moves all three, and deleting the line would make them follow
        ''' ErAccountantCantFullyEditSale as 2025961858 to 2025961860.
        ''' </summary>
        ErAccountantCantReverseSale = 1699813867
        ''' <summary>
        ''' Transaction line checks with no key of their own in the message table; each takes
        ''' the value after the member before it.
        ''' </summary>
        ErPsaContactRequiredReimbursable
        ''' <summary>
        ''' Its value is 1699813869, two more than ErAccountantCantReverseSale. Swapping it with the
        ''' line above would swap the two members' numbers, so the order of these three lines
        ''' decides their values.
        ''' </summary>
        ErPsaContactRequiredMarkup
        ''' <summary>
        ''' Takes 1699813870. A member appended after it without a value would be 1699813871, while
        ''' a member given a literal starts the count afresh for any members without values after
        ''' it.
        ''' </summary>
        ErPsaContactMustMatch
    End Enum

    ''' <summary>
    ''' Enum.GetValues lists More (41515292) and Warning (500951957) before Attention (-695203327)
    ''' and Critical (-302490448), because negatives sort as large unsigned values.
    ''' </summary>
    Friend Enum UserMessages
        More = 41515292
        Warning = 500951957
        Attention = -695203327
        Critical = -302490448
    End Enum

    ''' <summary>
    ''' Each CantMakeUserPostable member is explicit and unrelated to the others, so the kind of
    ''' mandatory account has to be mapped to its member by name.
    ''' </summary>
    Friend Enum MandatoryAccounts
        CantMakeUserPostableAccountsReceivable = -1562531742
        CantMakeUserPostableAccountsPayable = 1731276958
        CantMakeUserPostableCurrentEarnings = 923013110
    End Enum

    ''' <summary>
    ''' NameMustBeUnique here (-1768311730) is a different key from the other uniqueness members,
    ''' such as PayTypeNameMustBeUnique in Payroll. With a single member, the default 0 is undefined
    ''' for this type.
    ''' </summary>
    Friend Enum Memorized
        NameMustBeUnique = -1768311730
    End Enum

    ''' <summary>
    ''' The numbers in the names Code1 to Code6 are not the values; Code1DoubleReversal is
    ''' -364550608. A code number converted to this enum names nothing, so a caller needs an
    ''' explicit mapping from code to member.
    ''' </summary>
    Friend Enum NumberedErrors
        Code1DoubleReversal = -364550608
        Code2ARBalance = -909223331
        Code3APBalance = -970195016
        Code4AccountHeaderTotal = 1600681108
        ''' <summary>
        ''' Code4AccountHeaderTotalA is -1968769421, C is -1968769419 and B is -1968769418. A member
        ''' without a value placed right after C would take -1968769418 and duplicate B, and
        ''' Enum.ToString could then report either name for that number.
        ''' </summary>
        Code4AccountHeaderTotalA = -1968769421
        Code4AccountHeaderTotalB = -1968769418
        Code4AccountHeaderTotalC = -1968769419
        CallText = -1182978862
        Code6InvalidSubAccountType = -468041952
    End Enum

    ''' <summary>
    ''' DialogFilter and DialogTitle are numbers, not strings. ActionImport here (1660699418)
    ''' differs from FMPro.ActionImport, so the enum a caller names decides which key it gets.
    ''' </summary>
    Friend Enum OFX
        DialogFilter = -3445349
        DialogTitle = 1491089267
        OFXCanceled = 671129193
        OFXInvalidFile = 1264305725
        OFXProblemWithFile = 270070421
        OFXVersionWarning = -1367835032
        OFXNoFileSelected = 271724864
        OFXNoBankAccountSelected = -2128869855
        ActionImport = 1660699418
        OFXOutofRange = 1127473690
        ActionNA = 1228234962
        OFXTransNoImport = -55900964
        OFXTransNoView = -1897079668
        OFXBankRecConfirmation = 206082707
        ErNoRecordsFound = -349732039
    End Enum

    ''' <summary>
    ''' The comments and blank lines group members only. Every member except the last has its own
    ''' literal, so explicit insertions anywhere renumber nothing, but the member without a value at
    ''' the end depends on whichever line sits directly above it.
    ''' </summary>
    Friend Enum Payroll
        RemittancesHaveBeenTurnedOff = 1329433859

        ErPayPeriodDateInvalid = 250325734
        ErPrEmpsel = -669392924
        ErPrEmpterm = 1130135326
        ErPrNetneg = 899708385
        ErPrNopayonchq = 2073943866
        ErPrNothingtoremit = -287855813
        ErPrSin = 923366388
        ErPrBox29 = -1166394646
        ErPrRL1BoxOSource = 1952115040

        ConfirmDeductionsOverMax = -686902469

        'benefit messages
        ConfirmBenefitDelete = 2025865171

        'pay type messages
        ConfirmPayTypeDelete = -392272330
        AddPayTypeCaption = -978488750
        EditPayTypeCaption = -319388527

        'benefit messages
        AddBenefitCaption = -1464453385
        EditBenefitCaption = 1909291144

        'deduction messages
        AddDeductionCaption = -1572875497
        EditDeductionCaption = -1066232344
        ConfirmDedctionDelete = -1301560850
        ErDeductionInvalidTag = 1932484710

        'employee messages
        ConfirmEmployeeDelete = -1813838858
        AddEmplyeeCaption = -443094643
        EditEmployeeCaption = -237496261
        ErEmployeeWithAdvanceCannotDelete = 2116157730
        ErEmployeeIsOwedVacationCannotDelete = 1621605524

        'employee edit screen
        ErPrOutstandingAdvancesToPayBack = 1645259661
        ErPrOutstandingVacationToPay = -238598702

        ErPrBirthDate = 853924551
        ErPrHireDate = 1371859256
        ErPrLastName = 1322822395
        ErPrFirstName = -549128421

        ConfirmPrChequeDelete = -1338454655

        'validation messages
        ErPrPayTypeRequired = 980788187
        ErPrPayTypeNameRequired = 356532538
        ErPrPayTypeExpAcctRequired = -772298945
        ErPrDeductionNameRequired = 1100659199
        ErPrLiabAcctRequired = -1927030564
        ErPrIncomeAcctRequired = -937075271


        ErPrDuplicateEntry = -404650787
        ErPrGrossVactionPayZero = -660659494
        ErPrGrossVactionPayExceed = 775836896
        ErPrNetAmount = 519695621
        ErPrNoDecductions = -1442873056

        ''' <summary>
        ''' The remittance frequency members have no numeric order: PrPayrollRemitMonthly is
        ''' 11068160, Quarterly 1576193310, SemiAnnually -902853319 and Annually -2003360957.
        ''' Frequencies cannot be ranked or stepped by comparing these values.
        ''' </summary>
        PrPayrollRemitMonthly = 11068160
        PrPayrollRemitQuarterly = 1576193310
        PrPayrollRemitSemiAnnually = -902853319
        PrPayrollRemitAnnually = -2003360957

        ErPrNoVacation = -44631934

        ErPrCancelChequeCreation = 1428765946
        ErPrCancelChequeEdit = 286706231

        ErPrHSFAccountRequired = -990655097

        ErEmployeeNumberInvalid = -1094058432

        PrefEmpsReceiveLabelWeeks = -513153561
        PrefEmpsReceiveLabelPercent = 1113373363

        WarnPayrollIndexDone = 1389392620

        CloneEmployee = 2016607820

        EmployeePPIPInvalidDeduction = -827103920

        ErPrEmployeeDateTerminated = 1814769801

        ErVacationPayRateInvalid = 2030397064

        ErNoEmployeesToIndex = 1608809329

        ErInvalidPayrollAccountNumber = -1079655898
        ErInvalidPayrollQuebecAccountNumber = -831607781
        ErInvalidPayrollQuebecAccountNumberShort = -343230515

        'm_bindingsource and validation
        ErPrBenefitNameRequired = 5523391
        ErPrEmpShareRateNegative = -331733946
        ErPrMaxAnnualContribNegative = 1530778467
        ErPrAccruedVacNegative = -504833136

        'list uniqueness
        PayTypeNameMustBeUnique = -1572307937
        BenefitNameMustBeUnique = 408267462
        DeductionNameMustBeUnique = -175649086
        EmployeeNumberMustBeUnique = -658711423

        'new remittance types
        PrPayrollRemitBiMonthly = -929633695
        PrPayrollRemitWeekly = 1987960732

        DeductionAmountOrPercent = 860357712
        ''' <summary>
        ''' ErPrNonTaxableBenefitTaxCode, declared next without a value, is -1845666877, one above
        ''' this negative literal. Deleting this line would make it follow DeductionAmountOrPercent
        ''' as 860357713.
        ''' </summary>
        ErDeductionNoEmployerShareOnTax = -1845666878
        ''' <summary>A benefit that is not taxable may not carry a payroll tax code; this key follows the one above.</summary>
        ErPrNonTaxableBenefitTaxCode
    End Enum

    ''' <summary>
    ''' JpegDialogFilespec and ProblemLoadingPictureFile also appear in Setup with other values
    ''' (-280295196 and -597550062 there). Which key a form gets is decided only by the enum it
    ''' names.
    ''' </summary>
    Friend Enum Preferences
        JpegDialogFilespec = -1460359087
        ProblemLoadingPictureFile = 329921337
        PasswordMustMatch = -1671863119
        PasswordRequired = 1516915786
    End Enum

    ''' <summary>
    ''' The three members without values after chkIncludePrinted count from whichever keyed member
    ''' sits directly above them. The keyed lines can therefore be reordered only if
    ''' chkIncludePrinted stays last among them.
    ''' </summary>
    Friend Enum Queues
        lblDate = 470075158
        lblCheques = -2110935490
        lblInvoices = 1468790402
        ''' <summary>
        ''' InvoicesSelected, StatementAmount and StatementsSelected take 181725051, 181725052 and
        ''' 181725053 from this literal. Without this line they would start from lblInvoices
        ''' instead, at 1468790403.
        ''' </summary>
        chkIncludePrinted = 181725050
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        InvoicesSelected
        ''' <summary>
        ''' Its value is 181725052. Swapping it with InvoicesSelected or StatementsSelected would
        ''' swap their numbers, because each member without a value is one more than the line above.
        ''' </summary>
        StatementAmount
        ''' <summary>
        ''' StatementsSelected is 181725053, the last of the run; a member appended after it with no
        ''' value would take 181725054.
        ''' </summary>
        StatementsSelected
    End Enum

    ''' <summary>
    ''' The many comment lines inside this enum label groups for reading and have no effect on
    ''' numbering. Up to the run without values that ends the enum, each member has its own literal.
    ''' </summary>
    Friend Enum Reports
        rptHSF = 598019918
        rptVacationable = 241619354
        ''' <summary>
        ''' The 1 and 2 in these names are not offsets. RptROEEarnings2 (386308296) is three below
        ''' RptROEEarnings1 (386308299), and RptROEHours2 (-524021266) is unrelated to RptROEHours1
        ''' (1042062675).
        ''' </summary>
        rptROEEarnings1 = 386308299
        rptROEEarnings2 = 386308296

        rptROEHours1 = 1042062675
        rptROEHours2 = -524021266
        ' GROUP Date Control
        grpDate = 1318923876

        ' GROUP Account Control
        grpAccount = 274341507

        ' OPTION Account Group
        optAccountSingle = -1575546389
        optAccountRange = -1204511286
        optAccountAll = -340383256

        BalanceAsAtParam = 915488197

        ' ER Errors (Sys_report_messages)
        ErRptNothingtodo = -9501905

        ' BALANCE SUMMARY REPORT
        Details = 1340132217
        Summary = 1005158999

        ' Income Statement (Sys_report_messages)
        Cash = 1899005854
        Accrual = 1489059186

        ' Balance Forward'
        BalanceForward = -1205899800

        'Three Balance forward lines printed once when report is run
        RptNoDates = -1403639305 ' NO balance forward line will appear
        RptNotSpecified = 641868164 ' For Balance Summary Report only (No Specified Date)
        RptPstReturnNo = -1414545507 ' ALB / BC The PST Returned Amount line, Your Return Number: 1234

        ' ENTERPRISE
        RptIncome = -1339069166
        RptExpenses = 91537992
        ErRptNoEnterprise = 210883464

        ' Portrait Main Parameter
        RptAll = -1290762216
        RptDetail = -1657484176
        RptSummary = -1111008739

        ' Money Parameter main
        RptCapitalAssets = -291252310

        RptClass = -2143416001
        RptTotalCapitalAssets = 803357594

        ' Status
        RptAssets = -1712467080

        RptLiabilities = -1780025772
        RptNetWorth = 1130661496

        ''' <summary>
        ''' The RptOne, RptTeen, RptTen and RptThousands members are declared in alphabetical order
        ''' of name, and their values follow no pattern; RptOneFive is -664325455 and RptOneNine is
        ''' -664325727. Code that picks one from a digit needs an explicit table or Select Case.
        ''' </summary>
        RptOneEight = 1547750170
        RptOneFive = -664325455
        RptOneFour = -1477542725
        RptOneNine = -664325727
        RptOneOne = 721893965
        RptOneSeven = -1100298164
        RptOneSix = 318610335
        RptOneThree = -1806116037
        RptOneTwo = -487958863
        RptOneZero = -1390082245

        RptTeenEighteen = -1625932320
        RptTeenEleven = 1856580696
        RptTeenFifteen = 893155274
        RptTeenFourteen = 1034172519
        RptTeenNineteen = -125766207
        RptTeenSeventeen = -1487789766
        RptTeenSixteen = 456462739
        RptTeenThirteen = 614734070
        RptTeenTwelve = -1167319144
        RptTeenZero = -95740151

        RptTenEight = 1317905029
        RptTenFive = -893854792
        RptTenFour = 1162973796
        RptTenNine = -893854552
        RptTenOne = -1281119896
        RptTenSeven = -1330139387
        RptTenSix = -1684404040
        RptTenThree = 773473508
        RptTenTwo = 379072426

        RptThousandsOne = -1790766556
        RptThousandsThree = 933475880
        RptThousandsTwo = -580913406

        ' Balance Portrait Option
        RptBookValues = 1310679826
        RptFairMarketValues = -1214739375

        ' Balance Portrait <myDate param setup>
        RptAsAt = -2119848868

        RptTag = -2010129493
        RptStatus = 198805825

        'Message that appears in MessagesReportHeader
        RptStartAfterEnd = -1684872520
        RptEndBeforeStart = 248531739

        ' ENTERPRISE
        Rpt5TearInc = -2080370192
        Rpt5YearExp = -204998300

        ' Asset Report
        RptAcctDesc = 1540357285
        ''' <summary>
        ''' RptAcctMethodAccrual and RptAcctMethodCash are different keys from Accrual (1489059186)
        ''' and Cash (1899005854) earlier in this same enum. The name used decides which key is
        ''' passed.
        ''' </summary>
        RptAcctMethodAccrual = 1638515908
        RptAcctMethodCash = 393799200
        RptAcctNo = -804899799

        RptAcctType = -1739879778
        RptActive2 = 1331537199
        RptAdditions = -1056965098
        ''' <summary>
        ''' RptAdjAcctNo1 and RptAdjAcctNo2 are consecutive (-1573437725 and -1573437724). A member
        ''' without a value inserted between them would take -1573437724 and duplicate
        ''' RptAdjAcctNo2.
        ''' </summary>
        RptAdjAcctNo1 = -1573437725
        RptAdjAcctNo2 = -1573437724
        RptAdjustSale2 = 1879898773
        RptAmount = 532834465

        RptAsset = -1897431767
        RptAssets1 = -469283645
        RptBalanceDetail = -1393671482
        RptBalanceSummary = -106725701
        ' consolidated enterprises
        ' reports must either show all enterprises or only top level enterprises.

        RptBankXfr = 1498565503
        RptBenefit = -1096058124
        RptBenefits = 712449093

        RptCalculated = 1721626921
        RptCapGainsPeriod = 159877332
        RptCashFlow = 1885906394

        RptCategory = -108774895
        RptClassNo = -1421750180

        RptDate = 1482860233
        RptDateEntered = -941522040

        RptDeduction = -1691020716
        RptDeductions = -2139287647
        RptDepExp10_1 = -203399760
        RptDepExpense = 1254507570
        RptDepExpNot10_1 = -1453475377
        RptDeposit = 957587309

        RptEmployer = -49826096
        RptEnterprise = -1220634250
        RptEquity1 = 1479914485

        RptExpense1 = 91537930

        RptGenJournal = 1901695724
        RptGross = 157140243
        RptGstPaid = -813882995
        RptGstRemit = 1962868094
        RptGstUsed = -1727856660

        RptHours = -637424168

        RptIncAcct = -104401304
        RptIncAcct2 = 1704393690

        'reports that are used by multiple groups
        RptIncomeDesc = -356167161
        'report names are missing spaces, preventing translation.
        RptIncomeUpper1 = 1789831365
        RptIncomeUpper2 = 1789831368
        RptInput = -858881881

        RptInvAcct1 = 2045709242
        RptInvAdj = -1648502121
        RptInvAcctDesc = 481858102
        RptInvAdjCurrent = -1503055042
        RptInvAdjPeriods = 944763185
        RptInvAdjPrevious = -219246260
        RptInventory = -830411365
        RptInventoryDesc = 406447498

        RptLeave2 = -1694014562
        RptLiabilities1 = 750996709
        RptLineDesc = 1162985534
        RptLineNo = -1250578540

        RptMandAccs = -1592892155
        RptMandAdj = 2103545502
        RptMandAdjCurrent = -1241340239
        RptMandAdjPrevious = -2117958451
        RptMonthIncExp = -474674770

        RptNetInc = -313823640
        RptNetIncAdjust = -2066269605
        ''' <summary>
        ''' RptNetIncDep1 (1546787952) and RptNetIncDep2 (1546787949) run downward. The suffixes are
        ''' not offsets, so the second cannot be found by adding 1 to the first.
        ''' </summary>
        RptNetIncDep1 = 1546787952
        RptNetIncDep2 = 1546787949
        RptNetLoss = 1694816461
        RptNetLossAdjust2 = -1692895798
        RptNisaRef = 128221093
        RptNo = 126412010
        RptNoDepCalc = -1201354126
        RptNoName = -1240828169
        RptOpenBalance = -194165325
        RptEndingCRBalance = 876350569 ' We are now using Opening Balance to state "Beginning CR Balance:"

        RptPayCharge = -878340857
        RptPayroll = 1161975686
        RptPayType = -619435527
        RptPayTypes = 1188924106

        RptPercentBusiness = 2051179372
        RptPersAcctNo = 2143535593
        RptQty = -370140175
        RptQtyLabel = -94683865
        RptRate = 51032247
        RptReceiveCharge = -991081166

        RptSalesAnd = -948774368
        RptSectionName = 1284396487
        RptSubTotal = -1419759265
        RptSoldTo = -600859514

        RptT1163RefNonFed = 126584929
        RptT2042Ref = 441962428
        RptT4 = -1937064851
        RptTerminated2 = 572646334
        RptTotal = 395890783
        RptTotalAssets2 = 1379019922
        RptTotalEquity = 1145314998
        RptTotalExpense = 481752783
        RptTotalIncome2 = 862669912
        RptTotalLiab = -1451426671
        RptUserDep = 2060441133
        RptWithdrawal = -86137322
        RptYes = -47409236
        RptMaxCRA = -611774511
        RptDescription = -1203825117

        RptOtherRevenue = 1091583091

        ' Reports Members Title
        RptTaxCredit = -1865206743
        RptTransNo = -121030102

        'Agex Paperless zebra barcode merge fields
        RptBox = -679058042

        RptAcctRefReport = -1801712545
        RptAPReport = 616243598
        RptAgedAPReport = 1872936641

        RptARReport = 616454860
        RptAgedARReport = 1872725379
        RptBalanceReport = 602812261
        RptPersMailLabels = 1654428757
        RptCashRecReport = -1816303806
        RptFrom = -1111508329
        RptTo = -1937064792

        RptCCASchedReport = -586349349
        RptChartAcctReport = 1086839054
        RptPrintCheque = 1877387407
        RptCoverReport = 1049683426

        RptEarnDedReport = -38840654
        RptEmpProfReport = -812050712
        RptEmpYtdReport = -1428700882

        RptFiveChartReport = -821291501
        RptGenLedgReport = -561100335
        RptInventoryReport = 985137861
        RptPrintInvoice = 360088933

        RptLoanReport = -1600136869
        RptNetWorthReport = -1032071626
        RptSalesReport = -2140078845
        RptPurchaseReport = 1861931396
        RptRl1Report = -121390088

        RptRemitReport = 1623248880
        RptT2042Report = -465721453
        RptT4Report = 1277458579
        RptTransReport = 1661056089
        RptTrialReport = 1340561945

        'Add EXPORT option to titles
        RptExport = -964695439
        RptPrint = -674608440

        ' Message constants for missing Income, Expenses or both [voice-n ref X Call]
        RptIncExpWarn1A = -408640088
        RptIncExpWarn2A = -811924615
        RptIncExpWarn3A = 754159326
        RptIncExpWarn1B = -408640087
        RptIncExpWarn2B = -811924614
        RptIncExpWarn3B = 754159327

        RptNoEmpTags = 761494825
        RptNoEmpNos = 1796753848
        RptNoEmpName = -2014442905

        RptNoInvoice = -383009047
        RptNoCheque = -1914124593
        RptNotT2042 = 424547130
        RptNotCashflow = 2090839795

        RptNotIncome = -1297363021
        RptNotT1163NonFed = 1545621057
        RptGSTReturnNo = 404532584

        ' Cash Reconciliation
        RptCleared = -962955443
        RptNotCleared = -2019711922

        ' New message used on the reconciliation report
        RptAccount = -1141545444
        RptAccounts = 666775243
        RptAccountsAll = -1123591560
        RptOpeningBalance = 100616803

        ' GST Audit Detail Report
        RptGSTAdditionalReturn = -1884761190

        RptCalYearPay = -6201352

        RptDeductionTag = -2018179044
        RptVacPay = -1413055071
        RptLoanAmort = -1490529956
        RptAfter = -2038594639
        RptEmpReceive = -1401803094

        'New report account
        rptNotUsed = -1829031413
        RptRetainEarn = 1758155058
        RptCurrEarn = -98393029
        RptCapGain = 722721488
        RptCapLoss = 1616750708
        RptGSTRec = -1869989755
        RptAcctPay = -1740211080
        RptAcctReceive = -721534297
        RptDepExp = -239212063

        RptPSTReceive = 813085821
        RptBookValue = 1752531135
        RptAccumDep = 2038260329
        RptAllAccounts = -1213393744

        ErInvalidEndDate = 1669250650

        ErMaxEnterpriseExceeded = -1986409782
        RptTransDesc = -2132287712

        'Charts 5 year legend
        RptChart5YearLegendCur = -680756832
        ''' <summary>
        ''' RptChart5YearLegend1 to 5 carry unrelated values (-2039942541, 1851740228, -877143127,
        ''' -1636658014 and -70574073), so the legend for year n needs an explicit mapping.
        ''' RptChart5YearLegendCur is a separate key again.
        ''' </summary>
        RptChart5YearLegend1 = -2039942541
        RptChart5YearLegend2 = 1851740228
        RptChart5YearLegend3 = -877143127
        RptChart5YearLegend4 = -1636658014
        RptChart5YearLegend5 = -70574073

        RptWeeks = 96204254
        RptPercent = -355051982
        RptItemsCleared = -1593173689
        RptOutstandingItems = -299166059

        'phone and fax
        RptPhone = -83107715
        RptCell = -325142625
        RptFax = -114408052
        RptPhoneAbbrev = -1953102463
        RptCellAbbrev = 1486369095
        RptFaxAbbrev = -1421524204
        RptPhone1Letter = 1854274978
        RptCell1Letter = -1148088688
        RptFax1Letter = -850770739

        '5 year inventory adjustments
        RptEmail = -645363999
        RptInvAdjAcctDesc = -557299889
        RptInvalidAcctNo = -1231302688
        RptInvAdjust = 2022309229
        RptTotInvAdjust = 1446059672

        'Tax summary report header update
        RptBalanceReport5Year = 267413867
        RptPstPaid = -16432006
        RptPstUsed = 897541965

        'new message for 82 release - PST additional returns
        RptPSTAdditionalReturn = 2039112537

        'new message for 83 release - open AR and AP when message is clicked
        RptARReportRec = 1082236990
        RptAPReportRec = 1075265344

        RptT1163RefFed = 426827286
        RptNotT1163Fed = 1569837634

        ErChequePaperSize = -79158728
        ErBankRecHistoryNothingSelected = 1575439162

        RptPayNoStatusSelected = 2110858069

        RptSalesComparisonReport = -353562724
        RptNoAccountsSelected = -2111017177

        RptProductionUnitCostingSummary = 1578675075
        RptProductionUnitCostingByAccount = -180038439
        RptProductionUnitCostingByEnterprise = -223723559

        RptFiveYearComparison = 1456341531

        RptEfficiencyMeasuresReport = -325013889
        RptEfficiencyMeasuresFiveYearReport = -1201143870

        'Gross Income report
        RptGrossIncome = 1314591404

        'Financial Ratios 5-Year report
        RptRatio = 1640276768
        'Expense Category columns in Financial Ratios report
        RptExpenseCategory = 575714109
        RptFinancialRatiosFiveYearReport = 710814583

        'Financial Ratios report

        RptFinancialRatiosReport = 462238342

        'PDF manual
        RptErrorLaunchingPDF = -875988668

        'Generic report fields
        RptQuantity = 795869968
        RptPrice = 1603936210
        RptStatement = 816897142

        'Point of Sale report
        RptReprint = 389989407
        RptInvoice = -58967092
        RptInvoiceNumber = -1429707001
        RptInvoiceNumberSign = -1877401232
        RptInvoiceTo = -473938473
        RptInvoiceDate = 551761520
        RptTermsAndConditions = -1724402981
        RptPaidBy = -1484444626
        RptAmountDue = -1671322039
        RptCash = 1503063214
        RptCheque = -231015098
        RptCreditCard = -477213998
        RptCharge = -701556797
        RptCreditNotes = 40077755

        'T1163 3.7.1.2 survey
        rptTaxRegNo = -1807338295

        RptPercentOfGrossIncome = -579757854

        ' error for report grids
        ErRptSelect = -1398724500

        'Commodities changes in 90
        RptCommodity = -1708337614

        'T1163 report selection checklist
        RptT1163Report = 762595764

        'Select the staement for your dollar choice (dollar-show zeros) (report)
        RptDollarIn1000s = 334952302
        RptCashBenDed = -1633403148

        'RL1 Reports
        RptRL1 = 1572377062

        'renumber accounts cra statutory
        RptStatutory = 24209606

        'MessageExpense PayTypeCrAccountName
        RptExpenseCrAccount = -1495766167
        'MessageInc/Exp DeductionCrAccountName
        RptIncExpCrAccount = 1995640474
        'MessageLiability DeductionCrAccountName_2
        RptLiabilityCrAccount = 464771100
        'MessageDeduction CrTag
        RptDeductionCrTag = -1261444103
        'MessageRateCrRate
        RptEmployerCrRate = -1615217197
        'MessageMaximum contributionCrMax
        RptMaxContribution = -67778501
        'MessagePayrollCrAcctNo
        RptPayrollAccountNumber = 2143285748
        'MessageCost Of Production
        RptCostOfProductionFiveYearReport = 1621912557
        RptCostOfProductionReport = 643747548

        '89 changes
        RptUnit = -1299983461
        RptCost = 1503063552
        RptPSTRemit = -144614603
        RptDebit = -961705317
        RptCredit = 669677016
        RptGSTAmount = -1824040807
        RptPSTAmount = 1670420080

        '92 changes -  Transaction columns
        RptDetailLineType = -413822562
        RptAccountNumber = 1677997143
        RptMemo = 831008575
        RptReference = -346481518
        RptAuditNumber = 1140887283
        RptTransType = -1534138801

        ' Quarter Option Controls
        optQ1 = -1177595572
        optQ2 = -1177595569
        optQ3 = -1177595570
        optQ4 = -1177595575

        RptExpenseUpper1 = 1092742960

        'Depreciation Circle options
        DepreciationNone = 978078402 'The form of Depreciation
        DepreciationMax = -1481198582
        DepreciationUser = -151479569

        'Message AcctMethod
        AcctMethod = 627457293

        Depreciation = -1316585564

        rptDate1 = 650091732

        RptActive = 471951977

        'used by the inactive account report
        optActive = 422326796
        ''' <summary>
        ''' optActive, optInactive and optAll here are keys of Reports. Report dialogs such as
        ''' frmReportsCashReconciliationRptDlg declare their own optAll with other values.
        ''' </summary>
        optInactive = 688224643
        ''' <summary>
        ''' optAll here is -1290807811, while frmReportsCashReconciliationRptDlg.optAll is
        ''' -573031605 and frmAssetDepreciation.optAll is -1527097408. The enum named decides which
        ''' one is meant.
        ''' </summary>
        optAll = -1290807811

        'dashboard
        lblActivity = -1859094080
        RptBalance = 842131687

        RptAdvancedInventoryReport = -415877597

        'Statement Reprint
        '"Payments"
        RptPayments = -813660258
        'new columns
        RptReferenceHeader = 1087028917
        'common errors message
        RptContact = 954266437
        RptReturnNumber = -1092276246

        'notes columns
        RptInternalNotes = -579096047
        RptExternalNotes = -727922313
        RptNotes = -807952798

        'report selection screen
        RptPurchaseReportShort = 1163964294
        ''' <summary>
        ''' This is the last member with a literal. The twenty members without values after it count
        ''' up from 629160537, so PUCI_Quantity is 629160538 and InvoicesPaid is 629160557. Changing
        ''' this literal, or putting another member between it and PUCI_Quantity, renumbers all
        ''' twenty.
        ''' </summary>
        RptSalesReportShort = 629160537
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        PUCI_Quantity
        ''' <summary>
        ''' PUCE_Quantity is 629160539 and PUCN_Quantity after it is 629160540. Swapping any two
        ''' lines in this run swaps their numbers.
        ''' </summary>
        PUCE_Quantity
        PUCN_Quantity
        ASP_title_summary
        EM_title_cur_graphheader
        ''' <summary>
        ''' COP_title_graphheader takes 629160543, as the sixth member without a value after
        ''' RptSalesReportShort.
        ''' </summary>
        COP_title_graphheader
        AssetDescription
        ReportBank
        ReportGstAudit
        ''' <summary>
        ''' ReportTransactionJournalBrief takes 629160547. Removing any earlier line of this run
        ''' would lower it and every later member by one.
        ''' </summary>
        ReportTransactionJournalBrief
        CategoryOnSchedule5
        CategoryOnSchedule50
        ''' <summary>
        ''' CategoryOnCorporateSchedule125_1 takes 629160550; the digits in these names play no part
        ''' in their values.
        ''' </summary>
        CategoryOnCorporateSchedule125_1
        Earnings
        EndingQuantity
        EndingFairMarketValue
        ''' <summary>
        ''' CurrentAssets takes 629160554, and AssetSales and PurchasesAndSales after it take
        ''' 629160555 and 629160556.
        ''' </summary>
        CurrentAssets
        AssetSales
        PurchasesAndSales
        ''' <summary>
        ''' InvoicesPaid ends the run at 629160557; a member appended after it without a value would
        ''' take 629160558.
        ''' </summary>
        InvoicesPaid
    End Enum

    ''' <summary>
    ''' The member names are written exactly as declared, including ACrSelColumnHeadeAuditNumber.
    ''' Code that builds a name by appending AuditNumber to ACrSelColumnHeader and parses it would
    ''' not find this member.
    ''' </summary>
    Friend Enum Revenue
        InvPrtColumnHeaderDate = 1788748392
        InvPrtColumnHeaderNumber = -1324045447
        InvPrtColumnHeaderDescription = 1669356826
        InvPrtColumnHeaderAmount = -1831445984
        InvPrtColumnHeaderPrinted = -1492894890
        ACrSelColumnHeaderDate = -285335061
        ACrSelColumnHeaderTransNo = 1228530890
        ACrSelColumnHeaderDesc = 1442114360
        ACrSelColumnHeaderBalance = -1475266159
        ErACrApplied = 43685384
        InvPrtColumnHeaderAmountApplied = 1552656719
        ACrSelColumnHeadeAuditNumber = -1777010565
    End Enum

    ''' <summary>
    ''' JpegDialogFilespec and ProblemLoadingPictureFile share their names with Preferences but have
    ''' other values. ErOpBalInitialInvZero (-730817981) and ErOpBalInitialZero (-1029557388) are
    ''' separate keys with no offset between them.
    ''' </summary>
    Friend Enum Setup
        WarnRL1NumberInUse = -1762723701
        ErChequeTemplateUniqueName = -2010908075
        ErChequeTemplateNameRequired = 377240451
        JpegDialogFilespec = -280295196
        ProblemLoadingPictureFile = -597550062
        ConfChequeTemplatePaperChange = 1172404366
        ConfChequeTemplateReset = 1441111375
        ErPaRL1NumberInvalid = -1702401780
        ErSeOpBalNotEditable = 1085568991
        ErOpBalInitialInvZero = -730817981
        OpBalMustUseInvAdj = 444789955
        AcctListOpBalButton = 1099666146
        AcctListInvAdjButton = 267424792
        AcctListHistButton = 1423802336
        ErSeOpBalNoOffset = -1378588766
        ConfInvoiceTemplatePaperChange = 2112016672
        ConfInvoiceTemplateReset = 1865973229
        ErInvoiceTemplateNameRequired = -239370319
        ErInvoiceTemplateUniqueName = -1301085681
        ErOpBalInitialZero = -1029557388
    End Enum

    ''' <summary>
    ''' DefaultEnterprise is the only member (2039687347), so a variable of this type left at 0
    ''' names nothing.
    ''' </summary>
    Friend Enum Starter
        DefaultEnterprise = 2039687347
    End Enum

    ''' <summary>
    ''' RngCurrentFiscalQ1 to Q3 are consecutive (-1826410409, -1826410408 and -1826410407), but Q4
    ''' is -1826410414. Adding 1 steps Q1 to Q2 and Q2 to Q3, yet Q3 plus 1 is -1826410406, not Q4,
    ''' and a member without a value placed after Q1 or Q2 would duplicate the next quarter.
    ''' </summary>
    Friend Enum agxDateRange
        RngAsAt = 1662727943
        RngCustom = -1427409137
        RngCurrentMonth = -117282179
        RngLastMonth = -1586393074
        RngCurrentFiscalYear = -316661694
        RngCurrentFiscalQ1 = -1826410409
        RngCurrentFiscalQ2 = -1826410408
        RngCurrentFiscalQ3 = -1826410407
        RngCurrentFiscalQ4 = -1826410414
        ''' <summary>
        ''' RngLastFiscalQ1 to Q4 (1584178748, 1987463275, 421379334 and 1180894221) follow no step,
        ''' so unlike the current-year quarters none of them can be reached from another by
        ''' arithmetic.
        ''' </summary>
        RngLastFiscalYear = -89514053
        RngLastFiscalQ1 = 1584178748
        RngLastFiscalQ2 = 1987463275
        RngLastFiscalQ3 = 421379334
        RngLastFiscalQ4 = 1180894221
        lblDateRange = -289439492
        lblFrom = -2116646061
        lblTo = -437900314
        RngAllFiscal = -756701281
    End Enum

    ''' <summary>
    ''' Enum.GetValues returns ExcelExportName (1031712111) first, then ExcelFailed (-1267196985),
    ''' then lblFilter (-753502967), because it sorts negatives as large unsigned values.
    ''' </summary>
    Friend Enum agxFlexGrid
        lblFilter = -753502967
        ExcelExportName = 1031712111
        ExcelFailed = -1267196985
    End Enum

    ''' <summary>
    ''' The members named after controls keep their own literals, so adding a member for a new
    ''' control never shifts the other keys. Code that looks members up by control name, for example
    ''' with Enum.Parse, breaks if either name is changed without the other.
    ''' </summary>
    Friend Enum frmAbout
        Title = 204692014
        tbpVersion = 1256222066
        lblBuildCaption = -542554252
        lblVersionCaption = 1009480696
        lblLatestPayrollCaption = -1792454648
        lblPayrollModuleCaption = -1238795683
        lblSerialNumCaption = 1709730996

        tbpDataFile = -1403325548
        lblLastBackedUpTo = -696269976
        lblCurrentDataFileCaption = 696957577
        lblLastBackedUp = -1768456083
        lblInstallDirCaption = 388596318
        lblDatabaseID = 865822378
        lblStatusCaption = -30411226
        lblRepairedCaption = 896019092

        tbpSystem = -783171759
        lblInstalledRAMCaption = -1753235314
        lblFreeDiskSpace = -94062023
        lblWindowsVerCaption = 1897429090
        lblCPUCaption = -865590022
        lblFreeMemoryCaption = -796463069

        tbpSummary = 1511431606

        btnOK = 380182474
        lblSummary = -1021903158
        lblDividerDateLabel = -2134128921
        btnLicenseFile = 1294436931
        btnSettingsFile = -1887865351
        btnFileSearch = 1324423974

    End Enum

    ''' <summary>
    ''' lblUserPST sits beside lblUseGST, and the two names differ in more than the tax word. Code
    ''' that builds one name from the other would not find the member, so both have to be written as
    ''' declared.
    ''' </summary>
    Friend Enum frmAccountEdit

        btnCreate = 1627582834
        lblAccountNumberLabel = 61840932
        lblQuantityUnitLabel = -1359223733
        lblBusinessPercent = 1790555621
        lblInventoryAdjustmentAccount = -136926722
        lblT1163CodeLabel = -177567042
        lblT2042CodeLabel = 950858883
        lblInventoryAccountLabel = -1294151131
        lblAccountClassLabel = 184058309
        lblAccountTypeLabel = 1213528547
        lblAccountDescriptionLabel = -37641155
        lblEnterpriseTotal = -1749902553
        lblUseGST = -1869222257
        lblUserPST = -1131392166
        chkIncludeOnGSTLine101 = -1834022903
        lblNextChequeNumber = -844990089
        lblPersonalAccount = -403913263
        lblEnterprisesHeader = -1702696587
        lblAgriStabilityCommodityType = -362716765
    End Enum

    ''' <summary>
    ''' btnClose, btnDelete, btnEdit and btnAdd recur in many form enums with different numbers.
    ''' Each form names its own enum, so the same caption in two forms is still two keys.
    ''' </summary>
    Friend Enum frmAccountList
        btnRenumber = -1309534526
        Title = 1884070120
        btnClose = -1176393546
        btnDelete = 2039460193
        btnEdit = -853738758
        btnAdd = 1596831965
        btnOpenBalance = 1641918826
        tbpAssets = -871362635
        tbpLiabilities = -1070002749
        tbpEquity = 1502069771
        tbpIncome = -1556084839
        tbpExpense = -2040080316
        BusinessPercent = 1446262041
    End Enum

    ''' <summary>
    ''' lblAccountNumberLabel here (598946563) is a different key from
    ''' frmAccountEdit.lblAccountNumberLabel (61840932); a form has to name its own enum to get its
    ''' own key.
    ''' </summary>
    Friend Enum frmAccountNumber
        Title = 1471065465
        lblInstructions = -1296568436
        grpNewAccount = 116207577
        lblAccountClassLabel = -1333075158
        lblAccountDescriptionLabel = -1630879360
        lblAccountNumberLabel = 598946563
        lblAccountTypeLabel = 415944242
        lblNewAccountNumberLabel = 611801595
    End Enum

    ''' <summary>
    ''' None of the four members is 0. lblRenumberFrom (-1197726604) and lblRenumberTo (336240359)
    ''' are chosen by name, with no offset relating them.
    ''' </summary>
    Friend Enum frmAccountRenumber
        Title = 1075781244
        lblInstructions = 285602923
        lblRenumberFrom = -1197726604
        lblRenumberTo = 336240359
    End Enum

    Friend Enum frmAccountantChangesImportedRptDlg
        lblSynchronizationReportID = 1764533512
    End Enum

    Friend Enum frmAccountantNotes
        Title = -168157382
    End Enum

    ''' <summary>
    ''' This enum includes optAllCustomers alongside optSingleSupplier, and the names are used as
    ''' declared. The parallel members in frmAccountsReceivableRptDlg have other values and another
    ''' order.
    ''' </summary>
    Friend Enum frmAccountsPayableRptDlg
        optAged = -145909012
        optAllCustomers = 18581875
        optReconciliation = -2121659380
        grpSupplier = -1016760869
        grpDate = -498391293
        optDetailed = 369168581
        chkAccountsWithZeroBalances = -829864931
        optSingleSupplier = 1063507051
        optSummary = -1826770451
        grpType = 408675487
        chkOutstandingInvoices = -269348656
    End Enum

    ''' <summary>
    ''' The members parallel those of the payable dialog, but in a different order and with other
    ''' values; grpType is -1581326471 here and 408675487 there. The two enums cannot be matched
    ''' against each other by position or number.
    ''' </summary>
    Friend Enum frmAccountsReceivableRptDlg
        grpType = -1581326471
        optSummary = -195000433
        optDetailed = -47974213
        optAged = -1601296514
        optReconciliation = 2036847006
        grpDate = 1355717933
        grpCustomer = -155507087
        optSingleCustomer = 1747370341
        optAllCustomers = -662885155
        chkAccountsWithZeroBalances = -675911837
        chkOutstandingInvoices = -277799890
    End Enum

    ''' <summary>
    ''' AddCaption (1043940023) and EditCaption (1642558620) are separate keys, so the add or edit
    ''' title is chosen by naming one of them.
    ''' </summary>
    Friend Enum frmAgriStabilityCommodityEdit
        AddCaption = 1043940023
        EditCaption = 1642558620

        lblCommodityType = -1332862611
        lblCode = 617519083
        lblDescription = -1154698526
    End Enum

    ''' <summary>
    ''' flxColCode and flxColDescription recur in frmAgriStabilityCommodityPicker with other values
    ''' (flxColCode -1526743927 here, 1092438993 there), so each grid takes its headers from its own
    ''' form's enum.
    ''' </summary>
    Friend Enum frmAgriStabilityCommodityList
        lblCommodityType = -262642297

        btnAdd = 215215095
        btnDelete = 343818779
        btnEdit = 1109657566
        btnSelect = -72177110

        ConfirmDelete = -1478221271

        flxColCode = -1526743927
        flxColDescription = 756901420

        PickFromList = -2093368129
        Title = -1596154952
    End Enum

    Friend Enum frmAgriStabilityCommodityPicker
        lblProvince = -680141762

        flxColCode = 1092438993
        flxColDescription = -833681142

        Title = 862330510
    End Enum

    ''' <summary>
    ''' lblMessage1 (377907096) and lblMessage2 (377907093) are three apart in falling order, so the
    ''' 2 in the second name is not an offset from the first.
    ''' </summary>
    Friend Enum frmAnalystAdvertisement
        Title = 434631234

        lblMessage1 = 377907096
        lblMessage2 = 377907093

        chkSkipThisVersion = 107397347

        btnWhatsNew = -2067435773
        btnRenewNow = 1690646875
    End Enum

    Friend Enum frmAnalystAppAdvertisement
        Title = 561494087
    End Enum

    Friend Enum frmAnalystAppGetData
        Title = -1475348464
        lblPassword = -1256204219
        lblUserID = 2031965990
    End Enum

    ''' <summary>
    ''' The two members without values at the end count from ProblemLoadingPictureFile. Inserting an
    ''' explicit member between that line and ReceiptImageDoubleClick would renumber both.
    ''' </summary>
    Friend Enum frmAnalystAppImport

        ImagesFolderName = -398132620
        Title = -525949965
        lblHeader = 1545043604
        lblNotes = 602202754
        lblReceiptImage = -1367220576

        btnGetTransactions = 1484246336
        btnImportWithdrawal = 100738265
        btnImportDeposit = 1246998740
        btnImportReceivable = 845030216
        btnImportPayable = 1936699424
        btnSetImageFolder = 169616230

        flxMain = 644579784

        ''' <summary>
        ''' ReceiptImageDoubleClick and ConfirmDelete below take -624375595 and -624375594, one and
        ''' two above this negative literal. ConfirmDelete here is a different key from the
        ''' ConfirmDelete members in other enums.
        ''' </summary>
        ProblemLoadingPictureFile = -624375596
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        ReceiptImageDoubleClick
        ''' <summary>
        ''' ConfirmDelete is -624375594. Moving it above ReceiptImageDoubleClick would give it
        ''' -624375595 and the other member -624375594.
        ''' </summary>
        ConfirmDelete
    End Enum

    ''' <summary>
    ''' Each member has its own literal, so neither the order nor the comments affect values.
    ''' optIndividual, optByClass and optAll are keys distinct from the optAll members of other
    ''' enums.
    ''' </summary>
    Friend Enum frmAssetDepreciation
        ' Title for object Form for form frmAssetDepreciation
        Title = -408008862
        ' Text property of Label lblInitialYear for form frmAssetDepreciation
        lblInitialYear = -1309015151
        ' Text property of GroupBox grpDepreciation for form frmAssetDepreciation
        grpDepreciation = -389248722
        ' Text property of Button btnGo for form frmAssetDepreciation
        btnGo = 310135474
        ' Text property of Button btnPrintReport for form frmAssetDepreciation
        btnPrintReport = 1519374357
        ' Text property of Button btnClose for form frmAssetDepreciation
        btnClose = 1042475628
        ' Text property of GroupBox grpAsset for form frmAssetDepreciation
        grpAsset = 2066096223
        ' Text property of Button btnSelectAsset for form frmAssetDepreciation
        btnSelectAsset = -47856880
        ' Text property of RadioButton optIndividual for form frmAssetDepreciation
        optIndividual = 877496474
        ' Text property of RadioButton optByClass for form frmAssetDepreciation
        optByClass = -231883336
        ' Text property of RadioButton optAll for form frmAssetDepreciation
        optAll = -1527097408
    End Enum

    ''' <summary>
    ''' The cflxMain column members carry their column positions only in the comments above them.
    ''' Their values, such as cflxMainNumber -2073620081 and cflxMainDate 1337993576, do not encode
    ''' the index, so setting captions by column number needs an explicit mapping from index to
    ''' member.
    ''' </summary>
    Friend Enum frmBankReconcilliation
        ' Title for object Form for form frmBankReconcilliation
        Title = -221687018

        ' Text property of Button btnImportStatement 
        btnImportStatement = -2086872378
        ' Text property of Label lblReconciledBalance2 
        lblReconciledBalance2 = -1651318960
        ' Text property of Button btnSelectAll 
        btnSelectAll = -349173301
        ' Text property of Label lblTransactionsHdr 
        lblTransactionsHdr = 748300321
        ' Text property of Button btnDone 
        btnDone = -1551048132
        ' Text property of Button btnCloseForNow 
        btnCloseForNow = -372450963
        ' Text property of Button btnPrintReport 
        btnPrintReport = -749628943
        ' Text property of Label lblReconciledBalance 
        lblReconciledBalance = 420970422
        ' Text property of Label lblOutstandingWithdrawals 
        lblOutstandingWithdrawals = 817298306
        ' Text property of Label lblOutstandingDeposits 
        lblOutstandingDeposits = 723036209
        ' Text property of Label lblAnalystAccountBalance 
        lblAnalystAccountBalance = -1443115985
        ' Text property of Button btnGeneralJournal 
        btnGeneralJournal = -437190903
        ' Text property of Button btnTransaction 
        btnTransaction = -3169888
        ' Text property of Label lblBankStatementBalance 
        lblBankStatementBalance = 48930329
        ' Text property of Label lblBankStatementDate 
        lblBankStatementDate = -806121381
        ' Text property of Label lblAccount 
        lblAccount = -1753605055
        ' Text property of Label lblDifference 
        lblDifference = 486543551

        ' Message for cflxMain.Column(0).Caption
        cflxMainNumber = -2073620081
        ' Message for cflxMain.Column(1).Caption
        cflxMainDate = 1337993576
        ' Message for cflxMain.Column(2).Caption
        cflxMainReference = 795353155
        ' Message for cflxMain.Column(3).Caption
        cflxMainType = -1242821524
        ' Message for cflxMain.Column(4).Caption
        cflxMainDescription = -624558366
        ' Message for cflxMain.Column(5).Caption
        cflxMainWithdrawal = -1829515961
        ' Message for cflxMain.Column(6).Caption
        cflxMainDeposit = -1194236778

        ''' <summary>
        ''' ErNotBalanced, ErNotReversible and ErNoTransactions close the enum with explicit
        ''' literals; a member appended after ErNoTransactions without one would take -940473848.
        ''' </summary>
        ErNotBalanced = 2053650156
        ErNotReversible = -1232337181
        ErNoTransactions = -940473849
    End Enum

    ''' <summary>
    ''' The ASP, EM, FR, PUC and COP suffixes group members by name only, and the values follow no
    ''' pattern. The single member without a value at the end counts from lblProductionPeriodCOP.
    ''' </summary>
    Friend Enum frmBenchmarking
        btnCriteriaShow = 1881322126
        btnCriteriaHide = -1660778549
        Title = 1466918692
        btnGenerate = 711899231

        chkShowFiveYearPUC = 1313312330
        chkShowZeroBalancesASP = -38783040
        chkShowChartEM = 1884656955

        lnkExpensesEM = 829576646
        lnkIncomeAccountsASP = -811432282

        lblAccountMethodPUC = 324882990
        lblAccountsASP = 952703308
        lblAccountsFR = -914741396
        lblAccountsMethodFR = 923580799
        lblAccountsPUC = 1295637240
        lblAsAtDateFR = -645245915
        lblExpensesEM = 1647678221
        lblDateRengeASP = 1785051159
        lblEnterprisesEM = 1387017098
        lblMenuASP = -882725173
        lblMenuEM = 450344945
        lblMenuFR = 2016428909
        lblMenuPUC = -1944509705
        lblProductionUnitsPUC = -1354776170
        lblTypeOfReportPUC = 7907595
        lblValuesFR = 913019418
        lnkCashEquivalentsFR = -647441625
        lnkCurrentAssetsFR = 1894651035
        lnkCurrentLiabilitiesFR = 152116785
        lnkDateRangeASP = 43676458
        lnkEnterprisesEM = 1896417543
        lnkEnterprisesPUC = 821647101
        lnkExpenseAccountsPUC = 954638141
        lnkIncomeAccountsPUC = 1897506434
        optBookValueFR = -1474872699
        optFairMarketValueFR = 1678490902
        optMethodAccrualFR = 360998823
        optMethodAccrualPUC = 1154933601
        optMethodCashFR = 791819969
        optMethodCashPUC = -1307936481
        optTypeAccountPUC = -286786982
        optTypeEnterprisePUC = -1499211996
        optTypeSummaryPUC = -1302985607
        lblFromASP = 516818632
        lblToASP = -241066793
        lblOptionsASP = 251742406
        lblOptionsFR = -128015574
        lblOptionsPUC = -911056530
        lblOptionsEM = 1343960036
        chkShowFiveYearFR = -1867393094
        chkShowFiveYearASP = -1717840666
        chkShowFiveYearEM = 2024289692
        chtResultsEM = 1159153981
        lblAccountMethodEM = 1791486864
        optMethodAccrualEM = -304407729
        optMethodCashEM = -1937063387
        lblCommodityCOP = 1256274701
        lnkCommoditiesCOP = 1748093712
        lblExpensesCOP = -1692449803
        lnkExpensesCOP = -1323620014
        chkShowFiveYearCOP = -30797180
        lblMenuCOP = -2005118655
        chtResultsCOP = 86715229
        lblQuantityCOP = -1500102823
        lnkTransactionsCOP = -1444335714
        ''' <summary>
        ''' RatioName, declared next without a value, is -202085971, one above this literal. Adding
        ''' an explicit member between the two would make RatioName one more than that member
        ''' instead.
        ''' </summary>
        lblProductionPeriodCOP = -202085972
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        RatioName
    End Enum

    ''' <summary>
    ''' grdAccount here (552521604) differs from frmFMProFixedCostExport.grdAccount (118526856) and
    ''' frmReportsInventoryDetRptDlg.grdAccount (470825306); each form reads the key from its own
    ''' enum.
    ''' </summary>
    Friend Enum frmBenchmarkingExpense
        grdAccount = 552521604
        grdCategory = 865647829
    End Enum

    ''' <summary>
    ''' lblT4, lblRL1 and chkIncludeOnROEEarnings recur in frmPayTypeEdit with other values (lblT4
    ''' is 131789352 here and -1899784983 there), so the benefit and pay-type forms cannot share
    ''' these keys.
    ''' </summary>
    Friend Enum frmBenefitEdit
        chkIncludeOnROEEarnings = 505008876
        lblT4 = 131789352
        lblRL1 = -1286562887
    End Enum

    Friend Enum frmBenefitPicker
        Title = 389329498

    End Enum

    ''' <summary>
    ''' ckbQuarter1 is -1730678439, ckbQuarter2 -1730678440 and ckbQuarter3 -1730678441, running
    ''' downward, with ckbQuarter4 at -1730678434. A member without a value placed after ckbQuarter3
    ''' would take -1730678440 and duplicate ckbQuarter2.
    ''' </summary>
    Friend Enum frmBudget
        lblDateType = -136434328

        chtIncome = -1541684544
        chtExpense = 1138972457
        ckbFiscalYear = -1176516827
        ckbQuarter1 = -1730678439
        ckbQuarter2 = -1730678440
        ckbQuarter3 = -1730678441
        ckbQuarter4 = -1730678434

        ckbEditBudgetIncome = -374208772
        ckbEditBudgetExpense = 1292533589
        ckbEditBudgetDone = 760157461

        lblShowColumn = -1964129955
        lblDifferenceLeft = 982118706
        lblDifferenceOver = -1887927555

        mnu_AddBudget = 755366027
        mnu_EditBudget = 768338252
        mnu_DeleteBudget = -408529157
        mnu_GLReport = -1770814456
        ''' <summary>
        ''' Budgets, GenerateGraphs, TotalBudget and HeaderOf below take -1766150638 through
        ''' -1766150635 from this literal. ConfirmDelete here is its own key, not the one in
        ''' Accounts or Common.
        ''' </summary>
        ConfirmDelete = -1766150639
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        Budgets
        ''' <summary>
        ''' GenerateGraphs is -1766150637 and TotalBudget after it is -1766150636. Reordering these
        ''' lines reassigns the numbers by position.
        ''' </summary>
        GenerateGraphs
        TotalBudget
        ''' <summary>
        ''' HeaderOf ends the run at -1766150635; a member appended without a value would take
        ''' -1766150634.
        ''' </summary>
        HeaderOf
    End Enum

    ''' <summary>
    ''' This enum has a single keyed member. lblHeader here (-2110298377) is distinct from the
    ''' lblHeader members of the Cais and other form enums.
    ''' </summary>
    Friend Enum frmBudgetValues

        lblHeader = -2110298377
    End Enum

    ''' <summary>
    ''' lblFirstName (1357815980), lblLastName, lblPhoneNumber and lblFaxNumber also occur in
    ''' frmContactEdit with other values (lblFirstName is -1598750268 there), so each form takes its
    ''' own.
    ''' </summary>
    Friend Enum frmBusinessInformation
        lblCompanyName = 1121998387
        lblFirstName = 1357815980
        lblLastName = -1474131828
        lblPhoneNumber = -1109489356
        lblFaxNumber = 1715797715
        lblCellPhoneNumber = 586061000
        lblWebAddress = -1051920983
    End Enum

    ''' <summary>
    ''' ErrorAllTheDataDidNotFit is explicit, so it does not depend on its place after Title among
    ''' the caption keys.
    ''' </summary>
    Friend Enum frmCAISExport
        btnExport = 1714623439
        grpAccountingMethod = -1324841126

        lblExportFileNameLabel = 1005000822
        Title = -1899687917
        ErrorAllTheDataDidNotFit = -1697556858
    End Enum

    ''' <summary>
    ''' The three column header members are separate keys; ColumnHeaderOptional (487391095) and
    ''' ColumnHeaderMandatory (-1048952172) have no offset between them.
    ''' </summary>
    Friend Enum frmCRAInformationSetup
        Title = 1008243352
        ColumnHeaderFiscalYear = 1485310862
        ColumnHeaderOptional = 487391095
        ColumnHeaderMandatory = -1048952172
    End Enum

    ''' <summary>
    ''' The six mtabp members have unrelated values, so a tab index has to be mapped to its member
    ''' explicitly.
    ''' </summary>
    Friend Enum frmCais
        Title = -1728804765

        btnGenerateReport = 979806118
        btnResale = 1197925767

        mtabpCaisLive = 1004242883
        mtabpCaisCrop = -1771695581
        mtabpCaisInputs = -468149912
        mtabpCaisRec = -977395511
        mtabpCaisPay = 1516217005
        mtabpCaisPerish = -1090121560

        btnExport = -286256585
        lblYear = -1629043844
    End Enum

    ''' <summary>
    ''' iCode, iUnits and similar names recur across the Cais form enums with different numbers;
    ''' iCode is -850090631 here and 784758724 in frmCaisCropUnsal. A grid has to use the enum of
    ''' its own form.
    ''' </summary>
    Friend Enum frmCaisCrop
        lblHeader = 32518
        lblUnharvestedLabel = 810862182
        btnUnsalvageable = -1686168177
        iCode = -850090631
        iCropGrade = -1408331305
        iUnits = -235378335
        iAcres = -882458712
        iStarting = -500358610
        iProduced = -2112637574
        iLandlord = -1619363636
        iPurchased = -139266893
        iSold = 1764739744
        iFeed = -1313725826
        iSeed = -1320374041
        iEnding = -1129552149
        iChangeQuantity = 1342642869

    End Enum

    ''' <summary>
    ''' iAcres here (1084619151) is not frmCaisCrop.iAcres (-882458712); this list and the crop form
    ''' each have their own keys.
    ''' </summary>
    Friend Enum frmCaisCropUnsal
        Title = 1629287876
        btnDelete = -1622917955
        btnEdit = -1839940682
        btnAdd = -259171591

        iCode = 784758724
        iCommodity = -651560006
        iAcres = 1084619151

    End Enum

    ''' <summary>
    ''' lblAcres and lblCommodity here are caption keys, separate from the iAcres and iCommodity
    ''' column keys in frmCaisCropUnsal.
    ''' </summary>
    Friend Enum frmCaisCropUnsalEdit

        Title = 1368657704
        lblAcres = -241797562
        lblCommodity = 1338992273

    End Enum

    ''' <summary>
    ''' The nine members starting with i are all explicit, so their order of declaration carries no
    ''' numeric meaning.
    ''' </summary>
    Friend Enum frmCaisInputs

        lblHeader = 1841246555

        iCode = -552122536
        iDescription = 1623188193
        iUnits = 1159190496
        iStartValue = 856651548
        iPurchase = 1597698158
        iSoldUsed = 1016239546
        iEndValue = -1741174841
        iEndQuantity = -1900767165
        iValueChange = -912031206

    End Enum

    ''' <summary>
    ''' iChangeQuantity here (304489913) and in frmCaisCrop (1342642869) are separate keys.
    ''' </summary>
    Friend Enum frmCaisLive

        lblHeader = -1957016190

        iCode = 276990197
        iDescription = 1170796696
        iStartingHead = -927710788
        iBirths = -1170586896
        iPurchases = 1554148382
        iSalesHead = -270750556
        iDeaths = -1799707989
        iTransfersIn = 472173767
        iTransfersOut = 1598036002
        iEndingHead = 1487808703
        iChangeQuantity = 304489913

    End Enum

    ''' <summary>
    ''' iStart, iEnd and iChangeValue recur in frmCaisRec with other values; iStart is 1350611048
    ''' here and -1688690892 there.
    ''' </summary>
    Friend Enum frmCaisPay

        lblHeader = 2056259212

        iCode = -1826894989
        iVendor = -882953610
        iDescription = -972656062
        iStart = 1350611048
        iEnd = 1572797701
        iChangeValue = 1572944559

    End Enum

    Friend Enum frmCaisPerish

        lblHeader = -1224864189

        btnRemaining = -613773326
        btnDumped = -1441397029

        iDescription = -1443257095
        iUnits = -1023307576
        iCropYear = 536311022
        iDate = -906147021
        iPurchaser = -1501762668
        iQuantity = 37751544
        iSaleAmount = -2045821850
        iPaymentDate = -80373803

    End Enum

    ''' <summary>
    ''' iQuantity here (-185188883) differs from frmCaisPerishRemaining.iQuantity (-31277084) and
    ''' frmCaisPerish.iQuantity (37751544).
    ''' </summary>
    Friend Enum frmCaisPerishDumped
        Title = -35775113

        btnClose = 1700132781

        iDescription = 325430988
        iUnits = -1374941741
        iQuantity = -185188883
        iDateDumped = -26160557

    End Enum

    Friend Enum frmCaisPerishRemaining
        Title = 1314266392

        btnClose = 1826152478

        iDescription = -1479079391
        iUnits = 284058892
        iQuantity = -31277084

    End Enum

    Friend Enum frmCaisRec

        lblHeader = 816604104

        iCode = -1440714225
        iVendor = -785579678
        iDescription = 124197030
        iUnits = 576310023
        iQuantity = 1098663321
        iStart = -1688690892
        iEnd = 500589593
        iChangeValue = 1213442579

    End Enum

    ''' <summary>
    ''' iAcctNoText, iDescription and iResale are explicit, and a default 0 is none of them.
    ''' </summary>
    Friend Enum frmCaisResale
        Title = -555907965

        iAcctNoText = 2074639023
        iDescription = -730501896
        iResale = -1196092552

    End Enum

    ''' <summary>
    ''' Only ReversedIn, the last member, lacks a literal, so it is tied to
    ''' chkUseDesignatedImmediateExpensingProperty. The other members can be reordered without
    ''' effect.
    ''' </summary>
    Friend Enum frmCapitalAssetEdit
        lblTag = 745826161
        lblPersonalAdjCostLabel = 1354706577
        lblSerialNumber = -834623188
        lblPurchaseDate = 1597396698
        lblBusinessPercent = 700877656
        lblPersonalPortionAcctLabel = 597200709
        lblOriginalCost = -1302608643
        lblAdjustedCost = -448682326
        lblGSTPaid = -926370269
        lblPSTPaid = -193402858
        lblCCAClassAndDescription = 1518464441
        lblBusinessAdjCostLabel = -1651133301
        lblAssetLife = 786073169
        lblSalvageValue = 1288880147
        lblDepreciationRate = -1614175826
        lblNetBookValue = -1521298902


        TitleAdd = 215672188
        TitleEdit = 184254989

        ColumnHeaderAuditNumber = -822746992
        ColumnHeaderTransactionDate = -1019781414
        ColumnHeaderTransactionDetailType = -1478041815
        ColumnHeaderAmount = -36508846

        lnkAssetClassHelp = -1883271057

        chkUseAcceleratedInvestmentIncentive = -216931051
        ''' <summary>
        ''' ReversedIn below is -1907880784, one above this literal. Moving this line elsewhere
        ''' would make ReversedIn follow whatever member then sits above it.
        ''' </summary>
        chkUseDesignatedImmediateExpensingProperty = -1907880785
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        ReversedIn
    End Enum

    ''' <summary>
    ''' FilterInPossession and FilterNotInPossession, and GroupByClass and GroupByTag, are paired
    ''' only by name. Their values share no offset, so a flag cannot select between them
    ''' arithmetically.
    ''' </summary>
    Friend Enum frmCapitalAssetSetup
        Title = -2083990714

        lblFilter = -2041971584
        lblGroupBy = -82317376
        btnSplit = -44166116

        ColumnHeaderPurchaseDate = 170873532
        ColumnHeaderClassNumber = 638179448
        ColumnHeaderDescription = 1740072509
        ColumnHeaderTag = -138922163

        FilterInPossession = -1189228441
        FilterNotInPossession = 637547806
        GroupByClass = -661655378
        GroupByTag = -1082634418

        btnDelete = 1467550759
        btnEdit = -1637829000
        btnAdd = 2094112739
    End Enum

    ''' <summary>
    ''' These members parallel the labels of frmCapitalAssetEdit but have their own values;
    ''' lblTagLabel is -355508223 here, while lblTag there is 745826161. The blank lines change
    ''' nothing.
    ''' </summary>
    Friend Enum frmCapitalAssetSplit
        Title = 458599131


        lblTagLabel = -355508223

        lblAssetNew = 1983023081
        lblAssetOriginal = -637235026

        lblDescriptionLabel = 79568297
        lblSerialNumberLabel = -190747004
        lblPurchaseDateLabel = -1951139894
        lblBusinessPercentLabel = 1697070304
        lblPersonalDrawingsAccountLabel = -931831647
        lblOriginalCostLabel = -1563152855
        lblGSTPaidLabel = -914282049
        lblPSTPaidLabel = -443338414
        lblAdjustedCostLabel = 1748042602
        lblAssetLifeLabel = 295595113
        lblSalvageValueLabel = -1622317121
        lblDepreciationRateLabel = -1408109178
        lblNetBookValueLabel = 1894061826


    End Enum

    ''' <summary>
    ''' lblMaxCCARateLabel, lblUserCCARateLabel, lblBookValueAccountLabel and
    ''' lblAccumDepAccountLabel recur in frmCapitalCostAllowanceEdit101 with other values, so each
    ''' of the two forms reads its own keys.
    ''' </summary>
    Friend Enum frmCapitalCostAllowanceEdit
        lblBeginningBalanceLabel = -1569004823
        lblMaxCCARateLabel = 1791205045
        lblUserCCARateLabel = 162479728
        lblBookValueAccountLabel = 358881121
        lblAccumDepAccountLabel = 1765885839
        lblClassNumberLabel = -278943657

        TitleAdd = 1730540551
        TitleEdit = 1358177984

        grpYearDetails = -1096208178

    End Enum
    ''' <summary>
    ''' grpYearDetails is -188542010 here and -1096208178 in frmCapitalCostAllowanceEdit, so the two
    ''' edit forms never share a key by name alone.
    ''' </summary>
    Friend Enum frmCapitalCostAllowanceEdit101
        Title = -1615742620
        lblMaxCCARateLabel = -1216614727
        lblUserCCARateLabel = 506554792
        lblBookValueAccountLabel = 1156682333
        lblAccumDepAccountLabel = -913762437
        lblBeginningBalanceLabel = 1196114301

        grpYearDetails = -188542010
        lblInfo = 394947272
        lblPurchaseAmountLabel = 826161173
        lblInfo2 = 2128393402

    End Enum

    ''' <summary>
    ''' tbpMain and tbp101 are separate tab keys; the 101 in a name is not a value, and
    ''' ColumnHeaderMaxRate101 and ColumnHeaderUserRate101 each have their own key.
    ''' </summary>
    Friend Enum frmCapitalCostAllowanceSetup
        Title = 1065595917

        tbpMain = 935199212
        tbp101 = 410202599

        lblFiscalYear = 1411073762

        ColumnHeaderAssetDescription = 1334621072
        ColumnHeaderPurchaseAmount = 128713139
        ColumnHeaderAccumDepAccount = 1716810105
        ColumnHeaderBegBal = 1422434535
        ColumnHeaderBookValueAccount = -919521085
        ColumnHeaderClassNo = 165453311

        ConfirmDelete = -181174084

        ColumnHeaderMaxRate101 = 1359015426
        ColumnHeaderUserRate101 = -556527893

        btnDelete = -137377508
        btnEdit = 417634549
        btnAdd = 1412749562
    End Enum

    Friend Enum frmCardLabelSetup
        Title = -1943535244

        lblChoosePosition = 1068035762

    End Enum

    ''' <summary>
    ''' optBalancesTransactions (-1631796517) and optBalancesOnly (885585950) are unrelated values,
    ''' so the export type is chosen by naming one of them.
    ''' </summary>
    Friend Enum frmCaseWareExport
        Title = 473707210

        btnExport = -1670270914
        btnDone = -499139984

        grpEnterprise = 1160029016
        grpAccountingMethod = 2042500909
        grpExportType = 1036457803

        optBalancesTransactions = -1631796517
        optBalancesOnly = 885585950

        lblExportFileNameLabel = -286738761

    End Enum

    ''' <summary>
    ''' rdbCol (1947390905) and rdbRow (1947391395) are close but not adjacent, and rdbSheet is
    ''' negative, so none of the three can be derived from another.
    ''' </summary>
    Friend Enum frmCashFlowClear
        Title = 2135627401

        btnClear = -198114990
        btnCancel = -228243825

        rdbSheet = -1363797264
        rdbCol = 1947390905
        rdbRow = 1947391395

        lblDescription = -1687272767
    End Enum

    ''' <summary>
    ''' rdbRow6 to rdbRow1 run 1803613643, 646, 645, 648, 647 and 650 in no order. A member without
    ''' a value placed after rdbRow4 would take 1803613646 and duplicate rdbRow5; likewise rdbCol2
    ''' plus one is rdbCol3.
    ''' </summary>
    Friend Enum frmCashFlowFill

        rdbSheet4 = -1881276728
        Title = -244756509

        tbpRow = -1150929457
        btnRowApply = 2131629233
        rdbRow6 = 1803613643
        rdbRow5 = 1803613646
        rdbRow4 = 1803613645
        lblRow3 = 593215778
        rdbRow3 = 1803613648
        lblRow2 = 593215777
        rdbRow2 = 1803613647
        rdbRow1 = 1803613650
        lblRowDescription = 821745317
        btnRowCancel = -1451246921

        tbpColumn = 605588863
        btnColumnCancel = 435360335
        btnColumnApply = -305446787
        rdbCol3 = -871308994
        rdbCol2 = -871308995
        rdbCol1 = -871308992
        lblColumnDescription = -1301380331

        ''' <summary>
        ''' rdbSheet1 to rdbSheet4 are -1881276723, -1881276722, -1881276721 and -1881276728. Sheet1
        ''' plus one gives Sheet2 and Sheet2 plus one gives Sheet3, but Sheet3 plus one is not
        ''' Sheet4.
        ''' </summary>
        tbpSheet = 1016192518
        btnSheetCancel = -1441656818
        lblAllDescription = -1647561760
        rdbSheet3 = -1881276721
        rdbSheet2 = -1881276722
        rdbSheet1 = -1881276723
        btnSheetApply = -1517785004
    End Enum

    ''' <summary>
    ''' btnModeActual and btnModeProjected, like FwSelectActual and FwSelectProjected, are chosen by
    ''' name, because the actual and projected values share no offset.
    ''' </summary>
    Friend Enum frmCashFlowSelect
        Title = 192048238

        btnSave = 306039293
        btnSetup = -1128965941
        btnPrint = -1595183507
        btnClear = -886978223
        btnAutoFill = -1838958614
        btnModeActual = 1190867769
        btnModeProjected = 128359051

        FwSummary = 934290705
        FwLastYear = 1898664986

        FwSelectActual = -937466501
        FwSelectProjected = 1097701249

    End Enum

    ''' <summary>
    ''' The chk members are all explicit, so a new check box needs a new member with its own literal
    ''' rather than relying on its position in the list.
    ''' </summary>
    Friend Enum frmCashFlowSetup
        Title = -1720425825

        btnClearSections = -567869914
        btnCancel = -201403151
        btnResetDefaults = -1136352902
        btnSave = 820219516

        chkCapitalAssetPurchases = 835495973
        chkCapitalAssetSales = -1827263183
        chkCashOnHand = 1939519686
        chkDebtLiabilityDecreases = -1987538348
        chkDebtLiabilityIncreases = 109191872
        chkEquityInflows = 1301158018
        chkEquityOutflows = -1133337131
        chkExpenses = -1917161316
        chkGeneralAssetPurchases = -2088383543
        chkGeneralAssetSales = -1222572595
        chkIncome = -2054254238
        chkInventory = -1168631163
        chkLoanAdditions = -1361573312
        chkLoanPayments = 898370960
        chkPersonalAdvances = 1740768990
        chkPersonalDrawings = 1922548970

        grpInventoryRows = 793010589
        grpLastYearColumn = -781288711

        lblAcctMappingDescription = 1111407712
        lblInventoryRows = -794456700
        lblLastYearColumn = -1585377220

        rdbHideInventory = 1082569921
        rdbHideLastYear = -323510948
        rdbShowInventory = 1044669616
        rdbShowLastYear = -625947027

        tbpAcctMappings = -785143005
        tbpView = 991857110

    End Enum

    Friend Enum frmChartOfAccountsRptDlg
        chkActiveOnly = 657769545
        optAccountType = 910535231
        optAccountCategory = 1873552767
    End Enum

    ''' <summary>
    ''' TitleAdd and TitleEdit recur in many enums with other values; frmChequeEditAdvance.TitleAdd
    ''' (928844967) is not frmChequeEditVacation.TitleAdd (-1468211344).
    ''' </summary>
    Friend Enum frmChequeEditAdvance
        TitleAdd = 928844967
        TitleEdit = -1594470660
        lblChequeNumberLabel = -2110796904
        lblChequeDateLabel = 1364309861
        lblAdvancePayLabel = 735345982
        lblAccruedAdvancesLabel = -1470424268
    End Enum

    ''' <summary>
    ''' ColumnHeaderAmount here (-1976318136) differs from the members of the same name in
    ''' frmCapitalAssetEdit (-36508846) and frmPayrollEntry (1827095079).
    ''' </summary>
    Friend Enum frmChequeEditPayroll
        TitleAdd = -1267978
        TitleEdit = 522847713

        lblReferenceLabel = 741012042
        lblChequeDateLabel = 1346394970
        lblNetAmountLabel = -1201675376

        grpVacationPaid = -1610360331
        lblVacPaidLabel = -500209719

        grpVacationRetained = -1824830563
        lblVacRetAmtLabel = -1701995274
        lblVacAccruedLabel = -1690790614

        grpAdvanceRepayment = -1807981877
        lblAdvAccruedLabel = -969981415
        lblAdvRepLabel = -810468331

        Sections = 884729811
        ColumnHeaderAmount = -1976318136
        ColumnHeaderYTD = -1588575095
        ColumnHeaderMax = -641101858
        ColumnHeaderQuantity = 775289399
        ColumnHeaderRate = -1960417706
    End Enum

    ''' <summary>
    ''' lblNetAmountLabel here (-1311363138) differs from frmChequeEditPayroll.lblNetAmountLabel
    ''' (-1201675376), so each cheque form reads its own.
    ''' </summary>
    Friend Enum frmChequeEditVacation
        TitleAdd = -1468211344
        TitleEdit = -951962855
        lblChequeNumberLabel = 264400069
        lblChequeDateLabel = -1495397964
        lblAccruedVacationLabel = 1324530947
        lblVacationPaidLabel = -260846182
        lblNetAmountLabel = -1311363138
        DeductionstHeader = -160200338
        lblMemo = 258675685
        lblQuantity = 2059458164
    End Enum

    ''' <summary>
    ''' Text is an ordinary member name here, as in frmTransactionEdit and
    ''' frmTransactionPointOfSale, with its own value in each (-1024577956 here). It is a plain
    ''' identifier inside the enum.
    ''' </summary>
    Friend Enum frmCommodityDetailEdit

        flxCommodities = 536795168
        flxExpense = 439746887
        flxProduction = -701400152

        lblCropYear = 1459766460

        tbpExpense = 1622895411
        tbpProduction = -964392728

        grpCommodities = -2057586007

        lblTotal = -1377031315
        lblToAllocate = -612634227

        lblType = 2047101151

        btnView = -1495872048
        btnSplit = -1459425469

        btnUpdateSelected = -1291316119

        Text = -1024577956

        lnkCommodities = -165319691

        chkShowTransactionsCommodities = -644306706
        lblCurrentFiscalYearLabelExpense = -302995571
        lblCurrentFiscalYearLabelProduction = 1075605868
    End Enum

    Friend Enum frmCommodityEdit
        TitleAdd = 1236863389
        TitleEdit = -782805262
        lblDescription = -233450972
        lblQuantityLabel = -1148423913
    End Enum

    Friend Enum frmCommodityList
        flxMain = -1883170269
        Title = -1389614542
    End Enum

    Friend Enum frmCommodityPicker
        lblCommodityHeader = -684948648
        Title = -1134469900
    End Enum

    ''' <summary>
    ''' The lblStep members have unrelated values, so the wizard steps cannot be walked through by
    ''' adding to a member.
    ''' </summary>
    Friend Enum frmCompetitorWizard

        lblStepEmployeeSettings = -817115957
        lblStepFinish = -1990626445
        lblStepEmployees = -1395430535
        lblStepContacts = 2087260479
        lblStepItems = -1908923818
        chkEmployees = 415505217
        chkSuppliers = -28396065
        chkCustomers = -105987377
        btnCustomerGridSelectAll = 775906841
        lblContactsGridHeader = -1563569948
        btnEmployeeGridSelectAll = 1329930311
        lblEmployeeGridHeader = -2036664105
        lblDefaultPayType = -190043399
        lblVacExpAcctName = 9831677
        lblFinishTitle = -1754673487
        lblAgExpert = 1256762728
    End Enum

    Friend Enum frmCompetitorWizardQuickbooks
        OpenDialogFilter = 1087900015
        OpenDialogTitle = 137714935
        Title = -643944381
        lblItemsTitle = -2078001685
    End Enum

    ''' <summary>
    ''' ErNosuppliers and ErNoCustomers are capitalised differently, but VB names are
    ''' case-insensitive, so ErNoSuppliers refers to the same member. ToString still returns the
    ''' spelling declared here.
    ''' </summary>
    Friend Enum frmCompetitorWizardSimply

        ErBadCustomerfile = -193248636
        ErNotCustomerFile = 347186562
        ErNoCustomers = -938143021
        ErNotSupplierFile = -327309326
        ErNosuppliers = -66932253
        OpenDialogFilter = -1489572074
        OpenDialogTitle = 1690528462
        DefaultFileTextCustomers = 613438497
        DefaultFileTextVendors = 2077353861
        DefaultFileTextEmployees = -1500588617
        ErNoEmployees = 136734025
        ErNotEmployeesFile = -1020942313
        ErNoPayTypes = -1393031441
        CustomerGridHeader = -1312212219
        EmployeeGridHeader = 1420539419
        ErBadsupplierfile = -854834860
        ErBadEmployeefile = -1436424044
        CustomerEndMessage = 1538091240
        EmployeeEndMessage = 484683316

        lblItemsTitle = 1322819548
        lblContactsTitle = -1692958949
        lblEmployeesTitle = 1627401205
        lblFinishTitle = -518099849
        lblEmployeeSettingsTitleVacation = -65129508
        lblEmployeeSettingsTitle = 401350247

        PossibleDuplicate = 654371976
        Title = 981046546
    End Enum

    ''' <summary>
    ''' lblFirstName, lblLastName, lblCompanyName and others here are separate from those in
    ''' frmBusinessInformation. TitleCustomer and TitleSupplier are chosen by name.
    ''' </summary>
    Friend Enum frmContactEdit

        lblAPUnpaidChargesLabel = -1447600678
        lblAPCreditNoteLabel = 112622019
        lblLastName = 1154939044
        lblAddress1 = -844878104
        lblAddress2 = -1248162631
        lblCity = -670661344
        lblProvince = 663831015
        lblPostalCode = -2108206575
        lblPhoneNumber = -1720189416
        lblFaxNumber = -996901135
        lblCompanyName = -1597104815
        lblContactName = 1562518738
        lblCreditLimit = 1210486665
        lblLastPayment = -1839073107
        lblLastReceivablesStatementDate = -1360384539
        btnCancel = -1246054227
        btnSave = -1752321404
        lblFirstName = -1598750268
        lblEMail = 1123705361
        lblCellNumber = -1301486710
        chkIsCustomer = -1629392931
        chkIsSupplier = 1777182573
        chkIsPersonal = -323779299
        grpLists = -1296375737
        grpActivity = 1336180863
        grpNotes = 1943457125
        lblChequeDisplayName = 1149083823
        lblBalanceLabel = 962168441
        grpNameAddress = 1269123631
        lblAccountsReceivable = -468182289
        lblAccountsPayable = -1696099207
        grpTransactionDefaults = 1883159980
        lblDefaultIncomeAccountIDLabel = 1273834731
        lblDefaultExpenseAccountIDLabel = 1955583948
        lblLanguage = -1580036861

        TitleCustomer = -1726990413
        TitleSupplier = -837520317

    End Enum

    ''' <summary>
    ''' optAvery8160, optAvery8161 and optAvery8162 are consecutive only in their names; their
    ''' values (1807024169, 240940228 and -1325143713) are unrelated.
    ''' </summary>
    Friend Enum frmContactLabelRptDlg

        btnStartingLabelPosition = 60339379
        lblCurrentLabelPosition = 1330470246
        lblNumberLabelsPers = 1816690718
        TitlePers = -1498695264
        grpLabelFormat = -268537166
        optAvery8160 = 1807024169
        optAvery8161 = 240940228
        optAvery8162 = -1325143713
        btnAll = -724031983
        optListing = -1426353775
        chkCustomer = -1784196386
        chkSupplier = -1305650994
        chkEmployee = -857358962
        chkPersonal = -1707498986
        grpType = -959219187
        lblFilter = 585536342
        grdContacts = -1628903036
        grdName = 1325702546

    End Enum

    Friend Enum frmContactList
        Title = 1773862409
        chkShowContactsLastNameFirst = -530230468
    End Enum

    Friend Enum frmContactMerge
        Title = 2062506787

        lblInstructions = 1637271080
        lblMergeFrom = -2056605929
        btnOK = -1795974521
        btnCancel = 143472421
        lblMergeTo = -1392150662

    End Enum

    ' 2020: externalized materials from 1934-1936 for this enum
    Friend Enum frmConvert

        ''' <summary>
        ''' dlgOpenTitle, dlgSaveTitle and the filter members here are Integer keys, not dialog
        ''' strings, and all are explicit.
        ''' </summary>
        Title = 727079456

        lblOld = 606887961
        lblNew = -1315426390
        btnOld = 2131775703
        btnNew = 921922108
        btnConvert = -1719518605

        dlgOpenTitle = 140573147
        dlgSaveFilter = -1996526840
        dlgOpenFilter = -1112013133
        dlgSaveTitle = 85071456

    End Enum

    ''' <summary>
    ''' lblBeforeHeader and lblAfterHeader, like lblBeforeDetails and lblAfterDetails, are chosen by
    ''' name, because no offset relates the before and after keys.
    ''' </summary>
    Friend Enum frmCreateAccountantsCopy
        lblDescription = -774120973
        lblDividerDate = 1380143900
        Title = 121777195
        btnSave = -1153278512
        btnCancel = -942700859
        lblCompleteMessage = -690013705
        lblBeforeHeader = -1631388973
        lblAfterHeader = 971230554
        lblBeforeDetails = 255128586
        lblAfterDetails = -105166433
        lblChooseDirectory = 547535057
    End Enum

    ''' <summary>
    ''' lnkGST (-2041626404) and lnkPST (-2041625879) are close in value but not adjacent, and
    ''' neither is derived from the other.
    ''' </summary>
    Friend Enum frmDashboard

        lblLastGSTDateLabel = 1458188429
        lblLastPSTDateLabel = 1134018040
        lnkGST = -2041626404
        lnkPST = -2041625879
        lblFiscalYearEndLabel = 862797069

    End Enum

    Friend Enum frmDatabaseRebuild
        btnCancel = 203774813
        btnRebuild = -762780692
        btnSourceBrowse = 180267870
        lblRebuildDescription = 1908104608
        lblSourceCaption = 795988748
        Title = 2083656975
    End Enum

    ''' <summary>
    ''' Completed, Compressing, Uploading, kbPerSec, TimeLeft and Cancelled sit beside the control
    ''' captions, and all are explicit, so their order here has no effect.
    ''' </summary>
    Friend Enum frmDatabaseUpload
        Title = -1847352631
        lblUploadSummary = -1174569400
        txtLegal = 2063251724
        optYes = 2124171573
        optNo = -127076841
        btnSend = -1016291827
        btnDecline = -2049258351
        btnClose = 807840911
        Completed = -1385090534
        Compressing = 1281398703
        Uploading = 109686188
        kbPerSec = 1912621452
        TimeLeft = 225522383
        Cancelled = 1615507340
    End Enum

    Friend Enum frmEagleExport

        Title = 329086505
        btnSubmit = 1728013617
        btnClose = -317986589

    End Enum

    Friend Enum frmDateSelectRange
        Title = -1415042326
    End Enum

    Friend Enum frmDbBackupFile
        ' Title for object Form for form frmDbBackupFile
        Title = 1516294233
        ' Text property of GroupBox grpLastBackup for form frmDbBackupFile
        grpLastBackup = 1332088840
        ' Text property of Label lblLastBackupDateLabel for form frmDbBackupFile
        lblLastBackupDateLabel = 958666673
        ' Text property of Label lblLastBackupLocLabel for form frmDbBackupFile
        lblLastBackupLocLabel = 307186913
        ' Text property of GroupBox grpCurrent for form frmDbBackupFile
        grpCurrent = 579086973
        ' Text property of Label lblBackupDestination for form frmDbBackupFile
        lblBackupDestination = -1655568351
        ' Text property of Button btnBrowse for form frmDbBackupFile
        btnBrowse = -249734393
        ' Text property of Button btnBackUp for form frmDbBackupFile
        btnBackUp = 1732952831
        ' Text property of Button btnBackUpDisc for form frmDbBackupFile
        btnBackUpDisc = 974850790

        ''' <summary>
        ''' BackupReminderFirst and BackupReminder, and BackupNowButton and BackupLaterButton, are
        ''' separate keys with explicit literals; the comments above the earlier members do not
        ''' affect values.
        ''' </summary>
        BackupReminderFirst = -1676232357
        BackupReminder = -1940368275

        BackupNowButton = -563074401
        BackupLaterButton = 1569977275
    End Enum

    Friend Enum frmDbRestoreFile
        ' Title for object Form for form frmDbRestoreFile
        Title = 1522656975
        ' Text property of Label lblChooseSourceFolder for form frmDbRestoreFile
        lblChooseSourceFolder = 1598385915
        ' Text property of Button btnScan for form frmDbRestoreFile
        btnScan = 1533452194
        ' Text property of Label lblChooseSourceFile for form frmDbRestoreFile
        lblChooseSourceFile = 1017563575
        ' Text property of Label lblFileSizeLabel for form frmDbRestoreFile
        lblFileSizeLabel = 94089676
        ' Text property of Label lblFileVersionLabel for form frmDbRestoreFile
        lblFileVersionLabel = 403515423
        ' Text property of Label lblFileCreatedLabel for form frmDbRestoreFile
        lblFileCreatedLabel = 407268737
        ' Text property of Label lblChooseDestinationFile for form frmDbRestoreFile
        lblChooseDestinationFile = 1881462190
        ' Text property of Button btnBrowse for form frmDbRestoreFile
        btnBrowse = 1894384429
        ' Text property of Button btnRestore for form frmDbRestoreFile
        btnRestore = -1253386073
        ' Text property of Button btnStop for form frmDbRestoreFile
        btnStop = -1935001405
    End Enum

    Friend Enum frmDeductionPicker

        Title = -299231766

    End Enum

    Friend Enum frmDownloadUpdate
        ' Title for object Form for form frmDownloadUpdate
        Title = -22243628
        ' Text property of Label lblDownloadDescription1 for form frmDownloadUpdate
        lblDownloadDescription1 = 1151320407
        ''' <summary>
        ''' lblDownloadDescription2 is 1151320404, three below lblDownloadDescription1. The digit in
        ''' the name is not an offset, and its position right after Description1 has no effect
        ''' because it is explicit.
        ''' </summary>
        lblDownloadDescription2 = 1151320404
        ' Text property of Button btnDownloadNow for form frmDownloadUpdate
        btnDownloadNow = -1634111822
        ' Text property of Button btnRemindMeLater for form frmDownloadUpdate
        btnRemindMeLater = -1816583111
        ' Text property of Label lblDownloadProgress for form frmDownloadUpdate
        lblDownloadProgress = 756704925
        ' Text property of Label lblDownloadComplete for form frmDownloadUpdate
        lblDownloadComplete = -288244879
        ' Text property of Button CloseAndInstall for form frmDownloadUpdate
        CloseAndInstall = -1731759422

        ' Message for download error
        DownloadProblem = -1274924003

    End Enum

    Friend Enum frmDrillExport
        Title = -2032436328
        btnCancel = -1435413404
        btnExport = 455853984
        lblFileHeader = 1534046779
        lblSelectYear = 1174439641
    End Enum

    ''' <summary>
    ''' PossibleDuplicate here (-131326779) differs from frmCompetitorWizardSimply.PossibleDuplicate
    ''' (654371976); each wizard reads its own key.
    ''' </summary>
    Friend Enum frmEmailContactsWizard

        ErBadContactFile = -1707513763
        ErNoContacts = -1934570152
        ErAllDuplicates = 123461905
        OpenDialogFilter = 219407863
        OpenDialogTitle = 1815879295

        lblContacts = 1345332460
        ContactGridHeader = -1158906618

        CustomerEndMessageNoFail = -116486018
        CustomerEndMessage = 2049076183

        lblItemsTitle = -2095560861
        lblContactsTitle = 890164118

        PossibleDuplicate = -131326779
        Title = 2129261347
    End Enum

    ''' <summary>
    ''' None is an ordinary member here with value -1301924761. It is not 0, so it is not what an
    ''' unassigned variable of this type holds.
    ''' </summary>
    Friend Enum frmEmployeeEdit

        lblWCBRate = -820176953
        lblRevenueCanada = 1867067129
        lblDeductionInstructions = 2119801919
        lblJobTitle = 1710349534
        btnROE = -541500047
        lblRL1Numbers = -24935620

        ''' <summary>
        ''' RL1NumbersMore, declared next without a value, is -1301924760. Inserting an explicit
        ''' member between the two lines would make RL1NumbersMore follow that member instead.
        ''' </summary>
        None = -1301924761

        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        RL1NumbersMore
    End Enum

    Friend Enum frmEmployeeProfileEdit
        flxPayTypes = -448433453
        flxDeductions = 2541782
        flxBenefits = -690730182
    End Enum

    Friend Enum frmEnterpriseEdit

        lblNotes = 1536763691
        lblEnterpriseName = 43946490
        btnSave = 2112714811
        btnCancel = -794267578

    End Enum

    Friend Enum frmEnterprisePicker
        Title = -583277064
        lblEnterprisesHeader = -553189457
    End Enum

    ''' <summary>
    ''' FileExistsOverwrite here (1423963962) and Export.ConfirmOverwrite (1998423411) are separate
    ''' keys, so a form names the one it needs.
    ''' </summary>
    Friend Enum frmExport
        Title = 1148605043
        lblExportTo = -1099728920
        lblExportFormat = -1267123974
        btnExport = -34387297
        FileExistsOverwrite = 1423963962
    End Enum

    ''' <summary>
    ''' frmExportClientCopy and frmImportClientCopy both have Title, lblFileLabel, OpenDialogTitle
    ''' and FinishedMessage with different values (Title is 2110357211 here and -1180578982 there),
    ''' so the two forms cannot share keys by name.
    ''' </summary>
    Friend Enum frmExportClientCopy
        FinishedMessage = -426922910
        lblExportToLabel = 721610452
        lblFileLabel = 1232999457
        OpenDialogTitle = -395569833
        Title = 2110357211
    End Enum

    ''' <summary>
    ''' lblStep2 is -919170369, and lblStep1, declared right after it, is -919170368. A member
    ''' without a value inserted between them would take -919170368 and duplicate lblStep1, while
    ''' lblStep3 is -919170370.
    ''' </summary>
    Friend Enum frmFMPro

        btnPrevious = -56477192
        btnNext = 719996296

        tabCriteria = 1403881357
        lblStep2 = -919170369
        lblStep1 = -919170368

        btnFMProFileDialog = 1118258905

        chkShowAll = 990587003
        lblStep3 = -919170370
        btnClose = -603554873

        cflxMain = 387189523
        Title = 1177157445

        lblStartDate = -1223944765
        lblEndDate = 105815932
        lblFMProFile = 14347139

        lblDateFilter = 659401295

        chkAdjustments = 898770245
        chkHarvests = -733666339
        lblTransactionType = 399163987
        chkSales = -633080775

    End Enum

    ''' <summary>
    ''' Every member is explicit; lblRebatesTitle (73190428) and lblDeductionsTitle (123976936) have
    ''' no offset between them.
    ''' </summary>
    Friend Enum frmFMProSaleMap
        Title = 1794769594
        lblAdjustmentLabel = 2108634453
        btnCancel = 1999716850
        btnOK = 1747431174
        lblTransactionType = -1830124782
        lblRebatesTitle = 73190428
        lblDeductionsTitle = 123976936
        lblCropIncomeAccount = -1145727906
        lblCardNoLabel = 380072259
        lblInstructions = 1078040367
    End Enum

    Friend Enum frmFMProFixedCostExport
        lblAccountMethod = -147957334
        lblDateRenge = -1787842807
        Title = -239007512

        grdAccount = 118526856 'We are not using this to translate since there would be some children in this gird
        grdSection = 198356096
        lblInstructions = -2017892295
    End Enum

    ''' <summary>
    ''' Q1 to Q4 are 1205523896, 1205523899, 1205523898 and 1205523893. A member without a value
    ''' placed after Q3 would take 1205523899 and duplicate Q2, so the quarters here are not
    ''' consecutive and have to be named.
    ''' </summary>
    Friend Enum frmFairMarketValue

        Title = 1467652416

        lblGeneralAssets = 341304607
        lblCapitalAssets = 764909595
        tbpGeneralAssets = -975965261
        tbpCapitalAssets = 358465967
        lblYear = -2047551063

        ColumnHeaderCapBusAdjCost = 1728720423
        ColumnHeaderCapClass = 1818021685
        ColumnHeaderCapDescription = 1236424797
        ColumnHeaderCapFairMarketValue = -1676441986
        ColumnHeaderCapOriginalAdjCost = -1767843548
        ColumnHeaderCapPurchaseDate = 2086186480

        ColumnHeaderGenAssetAccount = -1100528394
        ColumnHeaderGenFairMarketValue = -846256620
        ColumnHeaderGenNumberOfUnits = -1317337416
        ColumnHeaderGenUnitLabel = -757572795
        ColumnHeaderGenUnitValue = -1470057520

        cmdExcel = -1140455027
        cmdPrint = -1261400213

        Q1 = 1205523896
        Q2 = 1205523899
        Q3 = 1205523898
        Q4 = 1205523893
        lblView = 1279481867
        HeaderAnnual = -502852892
    End Enum

    ''' <summary>
    ''' FiscalYearMoreThanOneYear here (-274938611) and in frmNewDatabase (148031344) are separate
    ''' keys. The fiscal-year validation members are all explicit.
    ''' </summary>
    Friend Enum frmFiscalYears
        flxFiscalYears = -1784308775
        lblFiscalYearsHeader = 188074996
        btnApplyEdit = -772239507
        btnCreateNewYear = 94376248
        grpCreateNewYear = 988237519
        grpCurrentFiscalYear = -1844868344
        grpEditYearEnd = 981998960
        lblCreateNewYear = 300590602
        lblCurrentFiscalYear = 776494039
        lblCurrentFiscalYearLabel = 385815709
        lblEditYearEnd = 1167533623
        lblFiscalYearEnd = -1090035043
        Title = -850925343

        ConfirmShorten = 616095278
        ConfirmCreateNew = -1335505457

        MustBeActivatedToCreateFiscalYear = 1259667600
        CanOnlyShortenCurrent = -1913159415

        YearEndBeforeYearBegin = 1952246642
        FiscalYearMoreThanOneYear = -274938611
        BeginningMustBeImmediatelyAfter = 406890110
        ShortenDateInvalid = 1368805433
    End Enum

    ''' <summary>
    ''' Help here is a key in this enum only; Title, Help and grpDate are all explicit.
    ''' </summary>
    Friend Enum frmGSTAuditRptDlg
        Title = -547104837
        Help = -1031650420
        grpDate = -1632765570
    End Enum

    Friend Enum frmGXChequeTemplate
        chkMemoShow = 726704866
        chkMemoLabelShow = 428553826
    End Enum

    ''' <summary>
    ''' btnMerge and the other buttons are keyed per form; frmGXEnterpriseList.btnDelete
    ''' (1258830960) is not frmAccountList.btnDelete (2039460193).
    ''' </summary>
    Friend Enum frmGXEnterpriseList
        Title = -376088749

        btnClose = -635352767

        btnDelete = 1258830960
        btnEdit = 934344683
        btnAdd = -169899950
        btnMerge = 1187306415
    End Enum

    ''' <summary>
    ''' flxAccount and flxQuantity also appear in frmTransactionEdit with other values (flxAccount
    ''' is 1592310203 here and -981058002 there), so a grid has to use its own form's enum.
    ''' </summary>
    Friend Enum frmGeneralJournal

        lblTransNo = -594288927
        flxAccount = 1592310203
        flxCredit = -1430264121
        flxDebit = -1803266152
        flxDescription = -1820533808
        flxQuantity = -1532311287

    End Enum

    Friend Enum frmImportClientCopy
        Title = -1180578982
        lblFileLabel = -2029526366
        lblExtractToLabel = -938904904
        OpenDialogTitle = -20236130
        FinishedMessage = 849428179
    End Enum

    ''' <summary>
    ''' lblTransNo is the only keyed member, and ErGradeRequired and ErTransferSameGrade below take
    ''' 1044225368 and 1044225369 from it.
    ''' </summary>
    Friend Enum frmInventoryAdjustment

        ''' <summary>
        ''' Changing this literal moves both members without values after it. lblTransNo here is not
        ''' the lblTransNo of frmGeneralJournal or frmTransactionEdit.
        ''' </summary>
        lblTransNo = 1044225367

        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        ErGradeRequired
        ''' <summary>
        ''' ErTransferSameGrade is 1044225369; swapping it with ErGradeRequired would swap their
        ''' numbers.
        ''' </summary>
        ErTransferSameGrade
    End Enum

    ''' <summary>
    ''' btnEditGrades here (164639148) and in frmInventoryDetailTrans (-1380509890) are separate
    ''' keys.
    ''' </summary>
    Friend Enum frmInventoryDetailEdit
        Title = -831124214
        btnEditGrades = 164639148
        CommodityGradeColumn = -1216221014

        lblInstructions = -446952147
    End Enum

    Friend Enum frmInventoryDetailTrans
        btnEditGrades = -1380509890
    End Enum

    ''' <summary>
    ''' ColInventoryAccount here (-1489669602) and in frmInventorySetup (1139842821) are different
    ''' keys.
    ''' </summary>
    Friend Enum frmInventoryIncExpSetup
        Title = -542153065
        ColIncExpAccounts = -278664194
        ColInventoryAccount = -1489669602
        lblInstructions = -2040665044
    End Enum

    Friend Enum frmInventorySetup
        Title = 1587239564
        ColAgriStabilityCommodityType = 666793565
        ColQuantityLabel = -947792681
        ColInventoryAccount = 1139842821

        GridStatusWarning = 1616084332
        btnEditDetails = 2013993448
        lblInstructions = 798143447
    End Enum

    Friend Enum frmInventorySetupWizard
        lblInventoryAccountLabel = 1916163538
    End Enum

    ''' <summary>
    ''' The LoanCal column heading members have unrelated values, so a column index has to be mapped
    ''' to its member explicitly.
    ''' </summary>
    Friend Enum frmLoanCalculator

        Title = 27582423

        lblDescription = -53843961

        lblSubHeader = 1863367778
        lblTitle = 1040638433

        lblLoanAmount = 505246513
        lblAnnualInterestRate = -961674024
        lblTerm = -1555645857
        lblPaymentOverride = 212536247
        lblCalculatedPayment = 1061891851
        lblFirstPaymentDueDate = -1165275979
        lblPaymentsPerYear = -2051124622
        lblPaymentOverrideMore = 552542690

        btnDone = -622660877
        btnPrint = 1653080600
        ' Loan schedule grid column titles
        LoanCalBegBalanceColHeading = -2124671065
        LoanCalCumulativeInColHeading = -300050337
        LoanCalEndingBalanceColHeading = 920659220
        LoanCalInterestColHeading = -1810670081
        LoanCalPmtDateColHeading = 1250615300
        LoanCalPmtNoColHeading = 172311097
        LoanCalPrincipalColHeading = 796550067
        ErLoanInvPmt = 1916153438
        btnSetup = -1725846642
        btnTable = 1883252645
        lblDisclaimer = -1010239240
    End Enum

    ''' <summary>
    ''' Each member named mnu... holds its own literal. Only ClientDividingDate and
    ''' AccountantsDividingDate at the end depend on position.
    ''' </summary>
    Friend Enum frmMainMenu
        mnuCascade = -364223937
        mnuFiBackup = 244091336
        mnuFiExit = 2109783922
        mnuFiNew = -1342256372
        mnuFiOpen = -61097882
        mnuFiRebuild = 903195447
        mnuFiRestore = 1225082960
        mnuFiRevertToSnapshot = -1014041217
        mnuFiSaveAs = -1389440011
        mnuFiSaveSnapshot = -266099213
        mnuFile = 549926443
        mnuHelp = 1625524476
        mnuHpAbout = 584125308
        mnuHpSearch = -1157919113
        mnuReports = -180326214
        mnuRpBalanceSheet = 182818542
        mnuRpBank = -1726028875
        mnuRpCCASchedule = -44328909
        mnuRpCapitalAssetSchedule = -1824002696
        mnuRpCashReconciliation = -859811075
        mnuRpChartOfAccounts = 968731938
        mnuRpConsole = -1574475170
        mnuRpGeneralLedger = -1730415062
        mnuRpT1163 = -1316909698
        mnuSeBusinessInformation = 2118001713

        mnuSeCCASchedule = 1702267467
        mnuTxOptMandInvAdj = 884135440
        mnuSeCapitalAssets = -489885632
        mnuSeChartOfAccounts = 626041192
        mnuSeDetailedInventory = -1991420471
        mnuSeEnterprises = -1735469351
        mnuSeFairMarketValue = -1559463770
        mnuSeOpeningBalances = 284102280
        mnuSeContacts = 1858116722
        mnuSePreferences = 631699707
        mnuSetup = -937353064
        mnuTlAccountComparison = 416182749
        mnuTlBankRec = 1385067691
        mnuTlBudget = -1449896254
        mnuTlCaisSupplemental = 1198619357
        mnuInAgriStabilityGrades = 1725811220
        mnuInInventoryIncExpSetup = -621888012

        mnuTlCashflow = -1836754780
        mnuTlCustomizeToolbar = -1971684099
        mnuTlDashboard = -1235530575
        mnuTlExportToCaseWare = 1905715767
        mnuTlExportToDrill = 76321697
        mnuTlExportTo = 142398200
        mnuTlExportToFMPro = 1180060376
        mnuTlExportToEagle = 479863864
        mnuTlImportFrom = 1558052166
        mnuTrImportFromApp = 1740232049
        mnuTlImportFromFMPRO = -780841302
        mnuTlImportFromQuickbooks = 394220669
        mnuTlImportFromSimply = -1282139860
        mnuTlImportFromEmailClient = 605150031
        mnuTlLoanCalculator = 1032061753
        mnuTlMaAssetDepreciation = 144393214

        mnuTlManagement = -699090908
        mnuTools = 964758182
        mnuTrEnter = -196270993
        mnuTrGeneralJournal = -1736276338
        mnuTrInventoryAdj = 900586268
        mnuTrPointOfSale = -2135417723
        mnuTrPrintQueue = -1285128601
        mnuTrPrintQueuedCheques = -730611857
        mnuTrPrintQueuedInvoices = -2100813939
        mnuTrPrintQueuedStatements = -324478979
        mnuTrProcessGSTReturn = -826542486
        mnuTrProcessPSTReturn = -850158247
        mnuTransEdit = 1114224499
        mnuTransactions = 1456042298
        mnuWindow = 651689165
        mnuBenchmarking = -1699152846

        ' Title for object Form for form frmMainMenu
        Title = 384138207

        mnuFiCreateAccountantsCopy = -637121814

        mnuFiImportAccountantsCopy = 1894755575

        mnuFiUndoAccountantsCopy = -1082664756

        mnuTrImportFromBank = -1458069298

        mnuRpIncomeExpense = -1899910402
        mnuRpNetWorth = -672671868
        mnuRpT2042 = -1337112513
        mnuRpTrialBalance = 1342263843
        mnuRpTransactions = 95365360
        mnuRpRcReceivables = 914771061
        mnuRpPsPayables = 451738589
        mnuRpInventory = 9150089
        mnuRpInventoryDet = 1240617736

        mnuRpLoan = 1285179551

        mnuTlMaFinancialRatios = -1275019872

        mnuFiSample = 1507715716 'Import from old sample file

        mnuSeFiscalYears = 1237854341

        mnuFiConvert = -1549108223

        mnuHpCustomerCare = 193650086
        mnuHpWhatsNew = -2115448968

        mnuAccountant = 1199023019
        mnuACAccountantNotes = -1381732164
        mnuACExportClientFile = 1654383860
        mnuACImportClientFile = 1965380365 'Sync changes Into Client File
        mnuACPartnerProgramLogin = -23947410

        mnuHpActivate = -1032444066

        mnuTlQlAnalyst2012 = 121504545
        mnuHpOnlineCommunity = -1307932939

        mnuPayroll = 1002498044
        mnuPaSetup = 1979975239
        mnuPaCheques = -909479048
        mnuPaRemit = 172230559

        mnuPaPayrollSetupDetailsReport = 1623335258
        mnuPaEmployeeListingReport = -1564845270
        mnuPaEmployeeEarningsDeductionsReport = -206789473
        mnuPaEmployeeYearToDateReport = 2017039034
        mnuPaRemittanceReport = 571362694

        mnuPaT4Report = 896584914
        mnuPaRL1Report = 1333320961

        mnuInventory = 770098419
        mnuAdvancedInventoryDetailReport = 1571540252
        mnuInventoryReport = 1756533221

        mnuTaxes = -50488908

        mnuPaReports = 1582024489
        mnuPaPrintPaycheques = -1389019271

        mnuTxRptGSTReport = -1270222891
        mnuTxRptPSTReport = -1262787868

        mnuInInventoryIncomeExpense = -173423149
        mnuInInventoryDetail = -990593027
        mnuInInventoryAccounts = 961582864
        ''' <summary>
        ''' ClientDividingDate and AccountantsDividingDate below take -1520226731 and -1520226730
        ''' from this literal. Keeping btnContextHelpText last among the keyed members keeps their
        ''' numbers.
        ''' </summary>
        btnContextHelpText = -1520226732
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        ClientDividingDate
        ''' <summary>
        ''' AccountantsDividingDate is -1520226730; a member appended after it without a value would
        ''' be -1520226729.
        ''' </summary>
        AccountantsDividingDate
    End Enum

    ''' <summary>
    ''' optBasic, optAllFeatures and optCustom have unrelated values and are paired with their
    ''' description members by name only. FiscalYearReversed and FiscalYearMoreThanOneYear are
    ''' explicit.
    ''' </summary>
    Friend Enum frmNewDatabase

        Title = 1021924000

        WarningNoCategory = -1640180183
        ImportDatabaseMustHaveSameVersion = 1607078347
        CannotImportFromItself = -1339873503
        ImportFromDialogTitle = 563894017
        ConfirmSwitchToCorporation = -1554494221
        ConfirmSwitchToSoleProprietor = 411877310

        optStartWithImport = 648023980
        optStartWithNew = -599813629

        lblBusinessProvince = -957465930
        lblTypeOfBusiness = 1407984695
        lblBusinessName = 1506936689
        lblFiscalYear = 187243941
        lblTo = 1757930687

        grpGeneral = 1246744513
        grpSetup = 1187549910

        FiscalYearReversed = 1365644223
        FiscalYearMoreThanOneYear = 148031344

        optBasic = 108242159
        optAllFeatures = 1350347055
        optCustom = 981071728

        btnSetupChecklist = -548033307
        lblSetupChecklistReportHeader = -947290992
        lblBasicDescription = 1815739716
        lblAllDescription = 1865499215
        lblCustomDescription = -849101415
        lblFeatureHeader = -38284145

    End Enum

    Friend Enum frmNewDatabaseCommodities

        lblHeader = -518444776
    End Enum

    ''' <summary>
    ''' frmOpeningBalance and frmOpeningBalances are two different enums whose names differ by one
    ''' letter. lblDescription exists only in this one.
    ''' </summary>
    Friend Enum frmOpeningBalance

        Title = -652836759
        lblDescription = 1525965489
        btnSave = 2005709978
        btnCancel = 278458023
        lblQuantity = 532662600
        lblBalance = 1780917241
        lblOffsetAccount = -1466033509
        lblOld = 950039366
        lblNew = -24543373
    End Enum

    Friend Enum frmOpeningBalances

        lblInstructions = 2033601891
    End Enum

    ''' <summary>
    ''' lblT4Notice1 (1690169852) and lblT4Notice2 (1690169849) are three apart in falling order, so
    ''' the digits in the names are not offsets.
    ''' </summary>
    Friend Enum frmPayTypeEdit

        chkIncludeOnROEEarnings = 314657925
        chkIncludeOnROEHours = 45426653
        lblT4 = -1899784983
        lblRL1 = 1383614034
        lblT4Notice1 = 1690169852
        lblT4Notice2 = 1690169849
        lblRL1Notice = 1176809090

    End Enum

    Friend Enum frmPayTypePicker

        Title = -1993909835

    End Enum

    ''' <summary>
    ''' The ColumnHeader members are explicit keys; ColumnHeaderName (-88064884) and
    ''' ColumnHeaderDate (-88064961) are close in value but unrelated.
    ''' </summary>
    Friend Enum frmPayrollEntry

        Title = -894348046

        optCreRegular = -439747289
        optCreManual = 357405179

        grpProcessMode = -102004361

        optCreAdvance = -251709053
        optCreVacation = -1076641104

        grpChequeType = -825162428

        lblEmployees = 1169611213

        btnCreate = 507382804
        optCreAuto = 1313507000
        lblCheques = -816812766

        tbpRecord = -970348811

        btnRemit = -1795443507

        lblPayCycle = -485476042
        lblPayPeriod = -2130943891

        lblPaychequeDate = -1971929949
        btnRecord = -1166279177

        'data grid column messages
        ColumnHeaderChequeType = 2094632588
        ColumnHeaderEmpNo = 1725234600
        ColumnHeaderName = -88064884
        ColumnHeaderStatus = 1716824667
        ColumnHeaderDate = -88064961
        ColumnHeaderNumber = -165838002
        ColumnHeaderTag = -386845963
        ColumnHeaderAmount = 1827095079
        lblBankAccount = 1529298495
    End Enum

    ''' <summary>
    ''' Only PayrollSyntax at the end lacks a literal. The optCRA, optQuebec and optTag members and
    ''' their lblInstructions partners are paired by name only.
    ''' </summary>
    Friend Enum frmPayrollRemit
        lblInstructionsCRA = -1454965518
        lblInstructionsQuebec = 2097172301
        lblInstructionsWCB = -164300018
        lblInstructionsTag = 642269066
        Title = 1913715589
        tbpRemittanceInformation = 1447679329
        tbpReportPreview = -1139311525
        lblRemittanceType = 1239109897
        optCRA = -1388799792
        optQuebec = -1107185625
        optTag = 526607912

        grpSelect = 827590706
        grpRecord = -866617979

        lblRemTotalRemit = -955820962
        lblInstructionsRecord1 = 27604550
        lblInstructionsRecord1WithAmount = 179485362
        lblInstructionsRecord2 = -375679977
        lblRemContactLabel = 424019103

        lblHSFRateOverride = -475654646
        lblHSFRate = 299404798

        lblTag = 1360992861

        ''' <summary>
        ''' PayrollSyntax below is 2023000423, one above this literal; inserting an explicit member
        ''' between them would renumber it.
        ''' </summary>
        ConfirmRemit = 2023000422
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        PayrollSyntax
    End Enum

    Friend Enum frmPayrollWizard

        lblWCBRemitCardName = -404144619
        lblWCBRemitFrequency = -1803837158
        lblWCBAccount = -31033898

        PayTypeListColumnHeaderName = -1679507963
        BenefitsListColumnHeaderName = -790933471
        DeductionsListColumnHeaderName = 421043125
        EmployeeColumnHeaderEmpNoShort = -950112603
        EmployeeColumnHeaderName = 1752895961
        EmployeeColumnHeaderStatus = 806060544
        lblAccountNumber = 1773727993
        lblRemittanceFrequency = 1813497217
        lblRemittancePayableCard = -1102780081
        lblQuebecAccountNumber = -1188538298
        lblQuebecRemittancePayableCard = 2052202460
        chkPrintPayStubOnly = 1340541366

    End Enum

    ''' <summary>
    ''' Reset and ValidationError are plain keys, and flxT4 (-2052366558) and flxRL1 (-853489181)
    ''' are not related numerically.
    ''' </summary>
    Friend Enum frmPensionableIncome

        Title = 506109834
        Description = 140353422
        flxT4 = -2052366558
        flxRL1 = -853489181
        Reset = 1703441599
        ValidationError = -1937102987

    End Enum

    ''' <summary>
    ''' Each list member pairs with a Title member by name, such as Employees with EmployeeTitle.
    ''' The values share no offset, so the title key for a list cannot be computed from its list
    ''' key.
    ''' </summary>
    Friend Enum frmPicker

        EnterprisesTitle = 1197064855
        Enterprises = 2114529771

        EmployeeTitle = 1102343891
        Employees = 1442893904

        BenefitsTitle = -1956208807
        Benefits = -1964873403

        DeductionsTitle = 1861724285
        Deductions = 1352215465

        PayTypesTitle = 1646765494
        PayTypes = -1689773716

        T1163CodesTitle = -1603330456
        T1163Codes = -1957166838

        T2042CodesTitle = 1840176419
        T2042Codes = 1086102863

    End Enum

    Friend Enum frmPreferences

        'The Company Tab
        grpReference = -1902957387

        'The Defaults Tab
        lblTransactionMain = -1325988154
        lblTransactionSubLeft = -632679318
        lblTransactionSubRight = -30568479
        lblPurchaseCheque = -1157185635
        chkPrintImmediately = 59132012
        grpGSTPSTOverride = -2068926183
        grpGSTPSTOverrideHSTOnly = 890227470
        lblPrefGSTRecvCardNoLabel = -946568419
        lblPrefGSTPaybCardNoLabel = -1017461387
        lblPrefPSTRecvCardNoLabel = -968297932
        lblPrefPSTPaybCardNoLabel = 574717804
        lblPrefChequingAcctLabel = 1079476893
        lblPrefPOSCashCardNoLabel = 1982179742
        lblPrefPOSDefaultBankAcctLabel = 462287400

        'The Tips Tab
        grpResetTips = 583109417
        btnResetTips = 1208758820
        TipsReset = 1453002354
        btnDelete = 1712173400
        btnEdit = 1563590791
        btnAdd = 1301533610
        tabFeatures = 1913680723
        tabReports = -1672840643

        'The Reports Tab
        lblReportLogoLeftLabel = 1203562085
        lblReportLogoRightLabel = 1810104016
        lblReportFooterLabel = 400099946
        btnImageBrowseToolTip = -2040461901
        btnImageClearToolTip = -863151452

        ' The for Invoices' Tab
        tab4Invoices = 2008029584
        lblInvoicePrinterName = -237183095
        chkInvoiceShowUnitPrice = 1003029130
        lblInvoiceCopies = -1663183781
        lblinvoiceDateFormat = -2012400733
        lblNextInvoiceNumber = -882593026
        lblInvoiceLogoLabel = 20385993
        lblInvoiceTemplate = -1122896434
        lblInvoiceFont = 1752226667
        lblInvoiceColour = -936910036
        lblInvoiceGreeting = -1812536647
        ''' <summary>
        ''' lblinvoiceTerms1 and lblinvoiceTerms2 are consecutive (1933927306 and 1933927307), so a
        ''' member without a value inserted between them would duplicate Terms2. The lower-case i is
        ''' part of the declared name, though VB matches names without regard to case.
        ''' </summary>
        lblinvoiceTerms1 = 1933927306
        lblinvoiceTerms2 = 1933927307

    End Enum

    ''' <summary>
    ''' btnClose and Title are the only members, and neither is 0.
    ''' </summary>
    Friend Enum frmProgress
        btnClose = -1300954716
        Title = -1946059914
    End Enum

    Friend Enum frmPurchasesSalesRptDlg
        grpDate = -1519401337
        grpCustomer = 1905744751

        optAllCustomers = 1088180687

        grpSupplier = -1910677153
        optAllSuppliers = 181597151
        optSingleSupplier = 147188055

    End Enum

    ''' <summary>
    ''' lblEmail here (92584880) and in frmRegister (1193828340) are different keys, and so are the
    ''' two lblDescription members.
    ''' </summary>
    Friend Enum frmRegisterCheck
        Title = -1518584164
        lblDescription = 1907925382
        lblEmail = 92584880
    End Enum

    Friend Enum frmRegister
        Title = -97064136
        lnkActivateByPhone = 1597484989
        lnkActivateOnline = -1404595343
        lblDescription = -2079580538
        lblDescriptionCall = 1405523230
        lblDescriptionOnline = 884706057
        lblUserType = -831497071
        lblRegistrationNum = 839959791
        lblSerialNum = 975017308
        lblSerialNumberHelp = -2062414726
        lblActivationNum = -636118864

        btnActivate = 2018228807
        lblEmail = 1193828340
        chkPayroll = -384942417
        lblTransactionsRemaining = -892625629
    End Enum

    ''' <summary>
    ''' ErrLength and ErrDuplicate are keys of this form only, separate from the RL1 members in
    ''' Payroll and RL1Info.
    ''' </summary>
    Friend Enum frmRL1Numbers
        Title = -1844275048
        ErrLength = -1375824235
        ErrDuplicate = -1982254386

    End Enum

    Friend Enum frmReportConsole
        Title = -592573096

        btnClose = 1500147750

        btnGenerate = 1280742313
        btnGenerateGrid = -1678887067

    End Enum

    ''' <summary>
    ''' cmlPrint here (1424568884) differs from frmSearchFiles.cmlPrint (398971459); each grid menu
    ''' reads its own enum.
    ''' </summary>
    Friend Enum frmReportGrid

        cmlExcel = -1608582824
        cmlPrint = 1424568884
        cmlColumns = 622447880
        cmlCollapseTree = -991171646
        cmlGroupByCombo = -794405593
        cmlZoom = 974857698
        cmlFind = -1706713230
    End Enum

    Friend Enum frmReportViewer
        ' A constant used to format the pagination text
        PageFormatString = -1803261056
    End Enum

    Friend Enum frmReportsAcctReferencesRptDlg
        lblModulesToInclude = 813257974
        chkT2042 = 734227784
        chkNisa = -1847977581
        chkMandatory = -257116807
        chkCCASchedule = 94005252
        chkInventory = -1983818560
        chkInvAdj = -450430364
        chkCashflow = 646160057
    End Enum

    ''' <summary>
    ''' optSummary and optDetail recur in most report dialog enums with other values, so each dialog
    ''' names its own enum.
    ''' </summary>
    Friend Enum frmReportsBalanceRptDlg
        optSummary = 2004229932
        optDetail = -21524165
        grpReportType = -1999058728
        optSingleYear = -864258665
        optFiveYear = -1546236159
        grpDepreciation = 259033201
        optNone = -1986077366
        optMaximum = 649376042
        optUser = -10319137
    End Enum

    Friend Enum frmReportsBankRecRptDlg
        lblReconciliationDate = -2137475158
        lblBankAccount = -1968939596
        Title = 1582325089
    End Enum

    Friend Enum frmReportsBankReportDlg
        lblBankAccount = 929994638
    End Enum

    Friend Enum frmReportsCCAScheduleRptDlg
        grpSchedule = -1626876097
        optCCA10 = -1891590548
        optStandard = 21650387
        lblFiscalYear = -2069012888
    End Enum

    ''' <summary>
    ''' Each option member has a matching ReportTitle member, paired only by name; optAll is
    ''' 339470632 and optAllReportTitle is 21683440. No offset leads from one to the other.
    ''' </summary>
    Friend Enum frmReportsCapitalAssetsRptDlg

        optAll = 339470632
        optCurrent = -2146376058
        optPurchases = -330314119
        optSales = -1923841947

        optAllReportTitle = 21683440
        optCurrentReportTitle = -595484406
        optPurchasesReportTitle = 11897667
        optSalesReportTitle = 1365177219

        grpReportType = 322743513

        cboFiscalYear = -224752247
    End Enum

    Friend Enum frmReportsCashFlowRptDlg

        btnCancel = -194515048
        btnGenerate = 1246663603

        chkOptionsShowZero = 81516345

        grpDate = -1989278247

        optDateFullYear = 1391547999
        optDateQuarterly = 360087946

        Title = 469668588
        ReportTitle = 2084690498

        rptTotalCol = 2024179940
    End Enum

    ''' <summary>
    ''' optSingle, optRange and optAll here are separate keys from optAccountSingle, optAccountRange
    ''' and optAccountAll in Reports.
    ''' </summary>
    Friend Enum frmReportsCashReconciliationRptDlg
        grpAccounts = -832105028

        optSingle = 265631974
        optRange = -1656252051
        optAll = -573031605

        grpDateRange = 1126988231
    End Enum

    ''' <summary>
    ''' lblAddress1 (1026458364) and lblAddress2 (1026458367) are three apart. A member without a
    ''' value after lblAddress1 would take 1026458365, which is free here, but that number would
    ''' depend on its place in the list.
    ''' </summary>
    Friend Enum frmReportsCoverPageRptDlg
        lblInfo1 = 404981978
        lblTitle = -148180005
        lblName = -1999000068
        lblAddress1 = 1026458364
        lblAddress2 = 1026458367
        lblCity = 662626412
        lblProvince = 1111200981
        lblPostalCode = 900946291
        lblPhone = 2054392683
        lblFax = 790689402
        lblEmail = 732879587
        lblDate = -842848869
        lblMessage = -702252074
        ctxtTitle = -1097370294
    End Enum

    Friend Enum frmReportsGeneralLedgerRptDlg
        chkSort = 147009724
        chkCash = -807627947
        chkOpeningBalance = 1166298012
    End Enum

    ''' <summary>
    ''' The comment lines only group members. optChartLine and optChartBar are declared apart and
    ''' keyed separately, as are the four Title members.
    ''' </summary>
    Friend Enum frmReportsIncExpRptDlg

        'reportType
        optSummary = 724406405
        optDetail = -1420783098
        optChartLine = 1875741779
        optGeneral = -1071061069
        optFiveYear = 235268374

        grpReportType = 1963400865

        'enterprise
        optEnterprise = -594934224

        grpAcctMethod = -214095299

        'method
        optAccrual = -2006231636
        optCash = -1492780840

        'account
        optIncome = 1503484564
        optExpense = -1670934679

        grpDate = -1902590565

        optAllPeriods = 1390669328
        TitleDefault = -887078551
        TitleEntComp = -747701034
        TitleFiveYr = 908277825
        TitleIncExpChart = -496149173
        optChartBar = 544719478

        lblEnterpiseTableTitle = 514892481

        grpReportStyle = -1976474592
        lblGridTitle = 2112292390
        chkUseEnterpriseSplits = -737637155
    End Enum

    Friend Enum frmReportsInventoryDetRptDlg
        btnAll = -727764931
        grdAccount = 470825306
        grdDescription = -1333017629
    End Enum

    Friend Enum frmReportsInventoryRptDlg
        optSummary = -335907408
        optDetail = 231225719
        chkShowZero = 215940034
    End Enum

    Friend Enum frmReportsLoanRptDlg
        grpDate = 824841496
        chkShowZeroBalances = 1369963083
        lblAsAtDateLabel = 54945826
        optDetail = 119014925
        optSummary = -258494610
    End Enum

    Friend Enum frmReportsNetWorthRptDlg

        lblUpdateVals = -638472343
        lnkUpdateFMV = -1792401873
        lnkUpdateInventory = -251686014

        grpReportType = -336466551
        optSummary = -705550931
        optDetail = 756994452
        optChartCurrentYear = 1514840019
        optChart5Year = 2080166779
        lblAsAtDateLabel = 702377337

    End Enum

    ''' <summary>
    ''' chkActive, chkLeave and chkTerminated appear in three payroll report dialogs with different
    ''' values; chkActive is 489376103 here, -1140138211 in the profile dialog and -1494719237 in
    ''' the year-to-date dialog.
    ''' </summary>
    Friend Enum frmReportsPayrollEarningsDeductionsDlg
        grpReportType = 1453849888
        optSummary = 977077860
        optDetail = -997031987
        grpStatus = 359395432

        grpEmployees = -2001591405
        optAllEmployees = 1333409132
        optTag = -2046453744
        optEmployeeNumber = -360651587
        optName = -1462224473

        grpDate = -424128830
        optPayPeriod = 238100161
        optDate = -1462224808

        chkActive = 489376103
        chkLeave = 1318709804
        chkTerminated = -1771659140
    End Enum

    Friend Enum frmReportsPayrollEmployeeProfileDlg
        grpReportType = -1286646212
        grpEmployeeStatus = -139784468
        grpTag = -66804134

        optSummary = 1097889328
        optDetail = 1186915879

        chkActive = -1140138211
        chkLeave = -770151428
        chkTerminated = -724038532

        btnSelectAll = 1192001580

        flxMain = 1796572042

    End Enum

    Friend Enum frmReportsPayrollEmployeeYTDDlg

        grpStatus = 419869222
        grpYear = -646362215
        grpEmployees = -1503960545

        optAll = -279684303
        optTag = 480088918
        optNumber = 85103483
        optName = 448429995

        chkActive = -1494719237
        chkLeave = -969234810
        chkTerminated = -384408006

        lblYear = 650876256
    End Enum

    Friend Enum frmReportsPayrollRL1RptDlg
        btnSelectAll = -224283602

        chkCreateXML = -1360603760
        chkRL1Slip = -412295030
        chkRL1Summary = 1545981412

        flxMain = 426205760

        grpContact = -991409808

        grpOptions = -692496038
        grpRL1Type = 67713663
        grpYear = 250076243

        lblContactEmailAddress = 157194513
        lblContactExtensionNumber = -446818991
        lblContactName = -1294676904
        lblContactPhoneNumber = -1267047736
        lblEmployeeHeader = 285088960
        lblLanguageOfCommunication = -1188391258
        lblTransmitterNumber = -602272231

        lnkCRAFileTransfer = -2115093295

        optRL1Amended = 554634907
        optRL1Cancelled = -1555195494
        optRL1Original = -72553460

        tbpEmployees = 450847442
        tbpInfo = -1294742911
        Title = -1674026279

        lblCurrentRL1NumberXML = -75350473
        lblCurrentFileNumber = -1582983709
        lblTypeOfTransmitter = -794203509
        lblYear = -262779688
        lblNAICSCode = -1821879376
        lblSection5Renumeration = 2024763738

        btnPensionableIncome = 41190524
    End Enum

    Friend Enum frmReportsPayrollRemittanceDlg
        grpType = 2087728027
        optSummary = -1025729895
        optDetail = -1002168656
        optQuebecSummary = -1601721844
        optQuebecDetail = 1557121573
        optTag = 1597469411

        lblPeriod = -729073827
    End Enum

    Friend Enum frmReportsPayrollSetupDlg
        grpOptions = -1995688380

        chkPayTypes = -2030794038
        chkBenefits = 704517799
        chkDeductions = 753536631

    End Enum

    Friend Enum frmReportsPayrollT4RptDlg

        grpType = 1091773811
        optT4Original = 1864550878
        optT4Amended = -465353953
        optT4Cancelled = 1015542896

        grpOptions = 984367999
        chkT4Slip = -1782378486
        chkT4SlipBack = -786367969
        chkT4Box54 = 659877612
        chkT4Summary = -1762143116
        chkT4SummaryBack = -1865391515
        chkCreateXML = -2066134541

        grpYear = -185337034

        lnkCRAFileTransfer = 300176068
        btnSelectAll = -2034521829
        lblSubmissionReferenceID = 1279564862
        lblLanguageOfCommunication = 183086123

        grpContact = -836723317
        lblName = 338615103
        lblTelephoneNumber = -2016424497
        lblExtension = -1665939035
        lblEmailAddress = 1095371946

        grpT4Summary = -651683553
        ''' <summary>
        ''' lblSin1 (-682763819) and lblSin2 (-682763818) are consecutive, so a member without a
        ''' value placed between them would take lblSin2's number.
        ''' </summary>
        lblSin1 = -682763819
        lblSin2 = -682763818

        lblEmployeeHeader = 998632425
        flxMain = 988601359

        tabEmployees = -1766102240
        tabOtherInfo = -1977083849


        lblYear = -1482684461

        grpRepresentativeFiling = -460546581
        chkFiledByRepresentative = -633385790
        lblRepresentativeID = 543626190
        lblRepresentativeBN = 590680347
        lblRepresentativeBN15 = 34037619

        btnPensionableIncome = -1768929945
    End Enum

    Friend Enum frmReportsRL1RptDlg
        ' Message for y TempNoBarCodeMessage variable declaration in frmReportsRL1RptDlg
        TempNoBarCodeMessage = -906794398
    End Enum

    Friend Enum frmReportsTaxRptDlg
        lblRemittanceNumber = 1954110209
    End Enum

    Friend Enum frmReportsTransactionRptDlg

        'filters
        grpFilters = -1892964491
        chkDate = -1448020657
        lblDateInfo = -1935312161
        chkDocNo = -1676124558
        lblDocNoInfo = 465215708
        chkTransNo = -1621992278
        lblTransNoInfo = 1884334212

        chkSession = 1640326897
        chkSortDate = -1196895011
    End Enum

    Friend Enum frmReportsTrialBalanceRptDlg
        grpOptions = 150068924
        chkShowZeroBalance = -1292536586
        grpDate = 1810362362
        lblAsAtDateLabel = -747626864
    End Enum

    ''' <summary>
    ''' lblBlock13Label to lblBlock10Label here are 857619232, 857626465, 857625634 and 857624419.
    ''' The block numbers in the names are not offsets, and rptROE has its own members with the same
    ''' names and other values.
    ''' </summary>
    Friend Enum frmRoeEdit
        ' Message for object ReportName declaration in rptROE
        ReportTitle = -1689332283
        ' Title for object Form for form frmRoeEdit
        Title = 1979180411
        ' Text property of Label lblBlock15CLabel for form frmRoeEdit
        lblBlock15CLabel = -1208817999
        ' Text property of Label lblBlock15BLabel for form frmRoeEdit
        lblBlock15BLabel = 1429763596
        ' Text property of Label lblBlock15ALabel for form frmRoeEdit
        lblBlock15ALabel = -1370958469
        ' Text property of Label lblBlock13Label for form frmRoeEdit
        lblBlock13Label = 857619232
        ' Text property of Label lblBlock12Label for form frmRoeEdit
        lblBlock12Label = 857626465
        ' Text property of Label lblBlock11Label for form frmRoeEdit
        lblBlock11Label = 857625634
        ' Text property of Label lblBlock10Label for form frmRoeEdit
        lblBlock10Label = 857624419
        ' Text property of Label lblBlock9Label for form frmRoeEdit
        lblBlock9Label = -1209572773
        ' Text property of Label lblBlock8Label for form frmRoeEdit
        lblBlock8Label = -1331048960
        ' Text property of Label lblBlock7Label for form frmRoeEdit
        lblBlock7Label = -1727943603
        ' Text property of Label lblBlock6Label for form frmRoeEdit
        lblBlock6Label = -71557902
        ' Text property of Label lblBlock5Label for form frmRoeEdit
        lblBlock5Label = -112222185
        ' Text property of Label lblBlock4Label for form frmRoeEdit
        lblBlock4Label = -233698372
        ' Text property of Label lblBlock3Label for form frmRoeEdit
        lblBlock3Label = 81867705
        ' Text property of FlexCell Grid ; flxPayPeriods for form frmRoeEdit
        flxPayPeriods = -65777009
        ' Text property of LinkLabel lnkROEWeb for form frmRoeEdit
        lnkROEWeb = -1554820628
    End Enum

    Friend Enum frmRtf
        ' Title for object Form for form frmRtf
        Title = -738576317
    End Enum

    ''' <summary>
    ''' The comments above the members do not affect values. The tbp members are unrelated numbers,
    ''' so a tab index has to be mapped to its member explicitly.
    ''' </summary>
    Friend Enum frmSearchFiles
        ' Message for MListColumns
        strColumnList = -723886943
        ' Title for object Form for form frmSearchFiles
        Title = -199683580
        ' Text property of TabPage tbpAgex for form frmSearchFiles
        tbpAgex = -562886667
        ' Text property of TabPage tbpAgexBackup for form frmSearchFiles
        tbpAgexBackup = 1261113611
        ' Text property of TabPage tbpAgexsnapshot for form frmSearchFiles
        tbpAgexsnapshot = 1851780173
        ' Text property of TabPage tbpAgextransfer for form frmSearchFiles
        tbpAgextransfer = 620504894
        ' Text property of TabPage tbpAgacc for form frmSearchFiles
        tbpAgacc = -1380506655
        ' Text property of TabPage tbpAgaccBackup for form frmSearchFiles
        tbpAgaccBackup = -2131192301
        ' Text property of TabPage tbpAgaccSnapshot for form frmSearchFiles
        tbpAgaccSnapshot = 53729017
        ' Text property of TabPage tbpAgaccTransfer for form frmSearchFiles
        tbpAgaccTransfer = 1937232250
        ' Text property of TabPage tbpAga for form frmSearchFiles
        tbpAga = 1985174673

        ' Caption property of C1ContextMenu cmlPrint for form frmSearchFiles
        cmlPrint = 398971459
        ' Caption property of C1ContextMenu cmlOpenInExcel for form frmSearchFiles
        cmlOpenInExcel = -5899980
    End Enum

    Friend Enum frmSelectPostableAccount
        ' Text property of Button btnSelect for form frmSelectPostableAccount
        btnSelect = 3759436
        ' Text property of Button btnCancel for form frmSelectPostableAccount
        btnCancel = 1305895798
        ' Text property of Button btnAdd  for form frmSelectPostableAccount
        btnAdd = -1412124395
    End Enum

    ''' <summary>
    ''' nodDataImportToolsToolTip1 (318002830) and nodDataImportToolsToolTip2 (1884086771) are
    ''' separate keys. Each nod member and its ToolTip member are paired only by name.
    ''' </summary>
    Friend Enum frmShowHideFeatures

        nodHeaderSetupMenu = -1346160115
        nodEnterprises = -1617969612
        nodCapitalAssets = 511321919
        nodHeaderInventoryMenu = 1322562416
        nodHeaderPayrollMenu = 861327463
        nodDetailedInventory = -109390756
        nodHeaderTransactionsMenu = -1810012135
        nodBankRec = 1467831616
        nodPSA = 164786808
        nodPrintCheques = -1101681857
        nodPrintStatements = -553101003
        nodHeaderManagementMenu = 1832199249
        nodOperationalBenchmarking = 1219329017
        nodBudget = -1273271425
        nodCashflow = -1405076831
        nodAssetDepreciation = 632847143
        nodFMV = -1280595949
        nodPOs = 1139369542
        nodHeaderTaxesMenu = 1634622193
        nodOptMandInventory = 1990984417
        nodHeaderToolsMenu = -336647639
        nodLoanCalculator = 768873754
        nodDataImportTools = -1526438816
        nodDataExportTools = 988523369

        nodEnterprisesToolTip = -755579707
        nodCapitalAssetsToolTip = -71788324
        nodBankRecToolTip = -293188399
        nodPSAToolTip = -686686655
        nodPOSToolTip = -377764109
        nodChequesToolTip = 2122629711
        nodStatementsToolTip = 962726633
        nodAgriStabilityToolTip = -798813589
        nodOptMandInvAdjToolTip = -258112044
        nodBudgetToolTip = 663924168
        nodCashflowToolTip = -750710642
        nodBenchmarkingToolTip = -1731937668
        nodAssetDepreciationToolTip = 1026896148
        nodFMVToolTip = 1250956752
        nodLoanCalculatorToolTip = 1477954003
        nodDataExportToolsToolTip = 1586901864
        nodDataImportToolsToolTip1 = 318002830
        nodDataImportToolsToolTip2 = 1884086771

    End Enum

    Friend Enum frmStartup
        ' Text property of LinkLabel btnActivation
        lnkActivate = -986628122
        ' Text property of Label btnExit
        btnExit = -10967132
        ' Text property of Label btnNew
        btnNew = 695939506
        ' Text property of Label btnOpen
        btnOpen = -400696840
        ' Text property of Label btnRestore
        btnRestore = 687349438
        ' Text property of Label btnSample
        btnSample = 1470327422
        ' Text property of Label btnConvert
        btnConvert = 226573741
        ' Text property of Label lblStart
        lblStart = 2129652902
        ' Text property of Label lblRecent
        lblRecent = -73290141
    End Enum

    Friend Enum frmStatementQueue
        optShowPaidInvoices = 1752677421
        lblNumCopies = -819106662
        lblTableContact = 1969652595
        lblTableDate = -187608009
    End Enum

    ''' <summary>
    ''' PDFFileName is an Integer key like the others, not a file name. FinishedMessage here
    ''' (1182921328) differs from the one in frmExportClientCopy (-426922910).
    ''' </summary>
    Friend Enum frmSyncAccountantCopy
        Title = -61098937
        lblFileLabel = -58925423

        OpenDialogFilter = -377388917
        OpenDialogTitle = -2000393821
        FinishedMessage = 1182921328

        PDFFileName = -1230532134

    End Enum

    ''' <summary>
    ''' AddCaption and EditCaption here and in frmT2042CodeEdit carry different values (AddCaption
    ''' is 1483705756 here and 1916774493 there).
    ''' </summary>
    Friend Enum frmT1163CodeEdit
        AddCaption = 1483705756
        lblReportSection = -427468668
        lblCode = 415311474
        lblDescription = -1988731437
        chkShowOnAgriStabilitySupplementary = 1713920230
        EditCaption = -294188383
        lblAccountType = 939157942
    End Enum

    ''' <summary>
    ''' frmT1163CodeList and frmT2042CodeList share every member name but no value, so list code
    ''' written for one has to name the other enum to serve the other list.
    ''' </summary>
    Friend Enum frmT1163CodeList
        btnEdit = -82046523
        btnAdd = 77914832
        btnDelete = -1450878370
        btnSelect = 1990447017
        Title = -1792361683
        flxColDescription = 851916485
        PickFromList = -1463892118
        ConfirmDelete = 109519310
    End Enum

    Friend Enum frmT1163CodePicker
        Title = -360779651
    End Enum

    Friend Enum frmT2042CodeEdit
        lblCode = 1819747313
        lblDescription = -2013667308
        AddCaption = 1916774493
        EditCaption = -1753197726
    End Enum

    Friend Enum frmT2042CodeList
        btnEdit = -1140833916
        btnAdd = 426280913
        btnDelete = -586014339
        btnSelect = -1439649848
        Title = 1231848270
        flxColDescription = 1127823718
        PickFromList = 752841097
        ConfirmDelete = -642302737
    End Enum

    Friend Enum frmT2042CodePicker
        Title = -908444100
    End Enum

    ''' <summary>
    ''' Members are declared in text order, with lblText1 before lblText10, and not every index from
    ''' 0 to 53 has a member, so Enum.Parse of a built name such as "lblText12" throws. lblText0 to
    ''' lblText3 are consecutive (-1214532299 to -1214532296), but lblText4 is -1214532303.
    ''' </summary>
    Friend Enum frmToolBarEdit

        btnDefault = 487074965
        btnSave = 474932511
        btnUndo = 1577381412
        grpMain = -198644528
        lblText0 = -1214532299
        lblText1 = -1214532298
        lblText10 = -1309102682
        lblText11 = 1419780673
        lblText13 = 256981259
        lblText14 = 1016496146
        lblText15 = -549587795
        lblText17 = -1712387209
        lblText18 = -952872322
        lblText2 = -1214532297
        lblText21 = 1419780674
        lblText23 = 256981260
        lblText24 = 1016496147
        lblText25 = -549587794
        lblText27 = -1712387208
        lblText28 = -952872321
        lblText29 = 1776011034
        lblText3 = -1214532296
        lblText31 = 1419780675
        lblText32 = 1823065202
        lblText33 = 256981261
        lblText34 = 1016496148
        lblText35 = -549587793
        lblText36 = -146303266
        lblText37 = -1712387207
        lblText38 = -952872320
        lblText39 = 1776011035
        lblText4 = -1214532303
        lblText40 = -1309102687
        lblText41 = 1419780668
        lblText42 = 1823065195
        lblText43 = 256981254
        lblText44 = 1016496141
        lblText45 = -549587800
        lblText47 = -1712387214
        lblText48 = -952872327
        lblText49 = 1776011028
        lblText5 = -1214532302
        lblText50 = -1309102686
        lblText51 = 1419780669
        lblText52 = 1823065196
        lblText53 = 256981255
        lblText6 = -1214532301
        lblText7 = -1214532300
        lblText8 = -1214532291
        lblText9 = -1214532290

        optHide = 1340456493
        optShow = 265118014
        Title = 1113799308
    End Enum

    Friend Enum frmTransactionARAP
        Title = -125566543
        lblPaymentAmountLabel = -650760877
        lblTotalPaidLabel = -450306873
    End Enum

    Friend Enum frmTransactionDescription

        Title = 761229621
        btnCancel = 1387212763
        btnOk = -1866923907
        lblChangeFrom = 1557815663
        lblChangeTo = -1745375810
        lblInstructions = 960809766

    End Enum

    ''' <summary>
    ''' Text, lblTransNo and the flx members share names with other forms' enums but not values.
    ''' lblBalanced and lblBalancedOOB are chosen by name.
    ''' </summary>
    Friend Enum frmTransactionEdit

        btnOpenInventoryAdjustment = 2093118328
        lblAvailableCredit = 2009682765
        lblSumGST = -373539936
        lblSumPST = -1106461963
        lblBalanced = -338565693
        lblBalancedOOB = 1194084469
        flxType = 1809465881
        flxAccount = -981058002
        flxQuantity = -1285742766
        flxMemo = -952657817
        flxAmount = 404585957
        flxTax = -1189006528
        flxPost = -1846687855
        Text = 1702086652
        lblDocType = 75642605
        lblTransDate = -2115320053
        lblPsa = -1430402405
        chkPrint = -649848368

        btnDoneClose = -1173633483

        lblTransCardNo = -842874322
        lblBankAccountWithdrawFrom = 1026495890
        lblBankAccountDepositTo = 1281484025
        lblBankAccountTransferFrom = 1754803751

        lblAmount = -101727191
        lblTransNo = 990137992
        lblDescription = -554149085
        btnDoneRecord = 1376984228
        lblMemo = -208294937
    End Enum

    Friend Enum frmTransactionEditQuick

        lblPrintChequeForLabel = 1099932059

    End Enum

    ''' <summary>
    ''' DateColumn, AmountColumn, DescriptionColumn, ActionColumn and PossibleMatchColumn have
    ''' unrelated values, so a grid column index has to be mapped to its member by name.
    ''' </summary>
    Friend Enum frmTransactionImport

        'step 1 elements
        lblStep1Header = -63896794

        lblBankFile = -1579668746
        lblBankAccount = 2009111627

        grpStatementInfo = -1304041212
        lblDateStartLabel = -1602584488
        lblDateEndLabel = -1213569403
        lblTransactionsLabel = 1628167413
        lblBalanceLabel = -48323868

        'step 2 elements
        lblStep2Header = -63717181

        DateColumn = 2132856094
        AmountColumn = -419255578
        DescriptionColumn = 763860040
        ActionColumn = -1915383728
        PossibleMatchColumn = -424721342

        lblMatch = -857535153
        lblPartialMatch = 2012394076
        'An exact match occurs when an analyst transaction shares the same date,
        'description and amount. Exact matches only need to be reviewed for accuracy.
        lblMatchColor = -101000970
        'A partial match is when an analyst transaction shares the same date and amount,
        'but has a different description. Partial matches need to be reviewed to ensure
        'that the transaction without the matching bank description is a bank only transaction.
        lblPartialMatchColor = -1738552479

        ExactMatchDuplicatesWarning = 1138744638

        Title = -287004454
    End Enum

    Friend Enum frmTransactionNotes
        lblInternalNotes = -1342442718
        lblExternalNotes = -858632016
        Title = 1886084772
    End Enum

    ''' <summary>
    ''' flxType here (-576049197) differs from frmTransactionEdit.flxType (1809465881). optCash and
    ''' chkCash in this enum are also separate keys.
    ''' </summary>
    Friend Enum frmTransactionPointOfSale
        lblShipTo = 1013068746
        optCharge = -651121638
        optCash = -1760562421
        lblCustomerLabel = -906204911
        lblReference = 1498563542
        lblDate = -119320161

        chkCreditCard = -611794832
        chkCash = -1723606460
        chkCheque = 1745044940
        chkPrintInvoice = 1627486333

        'column headers
        flxQty = -812539217
        flxDesc = 1541389240
        flxPrice = 1779259534
        flxType = -576049197
        flxAccount = -1603862352
        flxTaxes = -242002626
        flxTotal = 530808749

        lblSubTotalLabel = -1593397441
        lblGSTTotal = -1147315907
        lblPSTTotal = -1489817114
        lblTotalLabel = -731708625

        btnDone = -962368415

        lblBankAccount = -1785090770
        lblPaymentMethod = 2075688436

        Text = -750016330

    End Enum

    Friend Enum frmTransactionRecap
        Title = -1868497838
    End Enum

    ''' <summary>
    ''' lblSalesLabelGST and lblSalesLabelPST, and the Paid and Collected pairs, are chosen by name.
    ''' lblPaidLabelPST (2087186961) and lblPaidLabelGST (2087187304) are close in value but not
    ''' derived from each other.
    ''' </summary>
    Friend Enum frmTransactionsProcessTax
        btnCancel = 1592825022
        lblChargeToLabel = -121575825
        lblLastRemitNumLabel = 1743802089
        lblLastRemitDateLabel = -798361229
        lblSalesLabelPST = 34404141
        lblPaidLabelPST = 2087186961
        lblCollectedLabelPST = 826476924
        lblSalesLabelGST = -133867882
        lblPaidLabelGST = 2087187304
        lblCollectedLabelGST = 712423945
        lblNetLabel = -901336647
        lblHeaderLast = 534614081
        lblHeaderNew = -2111065517
        tabRemittanceInformation = 1967303723
        tabReportPreview = -1785593299

    End Enum

    Friend Enum frmUndoAccountantsCopy
        Title = -391280821
        lblDescription = 763137731
        lblConfirmation = 1100949216
        btnOK = -1767013705
        btnCancel = 268258601
        FinishedMessage = 1638742110
    End Enum

    Friend Enum mgrStatic

        genmReportHeaderAccountantReports = -643980851

        ' comment which makes this group appear the same for all 3 types
        ' Removed this line (and the parameter) which makes this group appear the if, and only if, a credit is of this type
        ' Removed this line (and the parameter) which make this group appear when a credit is of this type
        'TRANSLATION: Remove the phrase "credited to customer account:".  The translation should just be "Credit".  It was recently changed.
        genmTransactionDetailTypeCreditsCreate = 194790488

        ' Removed this line (and the parameter) which make this group appear when a credit is of this type
        'TRANSLATION: Remove the phrase "The credit was applied to customer account:".  The translation should just be "Applied Credit:".  It was recently changed
        genmTransactionDetailTypeCreditsApply = 1294517436

    End Enum

    ''' <summary>
    ''' ErrorResolvingHelp is the only member, so a variable of this type left at 0 is undefined.
    ''' </summary>
    Friend Enum mgrWebHelp

        ' a constant for a register message
        ErrorResolvingHelp = 1424607135
    End Enum

    ''' <summary>
    ''' PastYears, CurrentYear and Adjustments are explicit, and none of them is 0.
    ''' </summary>
    Friend Enum rptARAPCommon
        PastYears = 1913366369
        CurrentYear = 180186197
        Adjustments = -228738713
    End Enum

    Friend Enum rptAccountReference
        Title = -1949597868
    End Enum

    Friend Enum rptAccountantSyncReport
        lblReportHeader = 1175306002
        lblAccountantNotesLabel = 1077952112
    End Enum

    Friend Enum rptAccountsPayable
        Title = 1862987410
        ''' <summary>
        ''' lblCreditNotes below takes -1777593909, one above this literal. rptAccountsReceivable
        ''' has lblOpen (997882706) but no lblCreditNotes, so the two report enums differ in their
        ''' members.
        ''' </summary>
        lblOpen = -1777593910
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        lblCreditNotes
    End Enum

    Friend Enum rptAccountsPayableAged
        Title = 1422462395
    End Enum

    Friend Enum rptAccountsPayableReconciliation
        Title = 1025041979
    End Enum

    Friend Enum rptAccountsReceivable
        Title = 255533394
        lblOpen = 997882706
    End Enum

    Friend Enum rptAccountsReceivableAged
        Title = 1341050877
    End Enum

    Friend Enum rptAccountsReceivableReconciliation
        Title = -333445251
    End Enum

    ''' <summary>
    ''' The members here are written in lower case. VB matches names regardless of case, so
    ''' rptBank.Title compiles, but ToString returns "title" as declared.
    ''' </summary>
    Friend Enum rptBank
        title = 1762714890
        [type] = -1976476056
    End Enum

    Friend Enum rptBankRec
        Title = -1616065708
    End Enum

    ''' <summary>
    ''' Over (387248919) and Under (1032679305) are separate keys, and so are TotalIncome and
    ''' TotalExpenses.
    ''' </summary>
    Friend Enum rptBudget
        Title = 1335205741
        lblPercent = -2054382114
        TotalIncome = -1154939866
        TotalExpenses = -293004320
        Over = 387248919
        Under = 1032679305
    End Enum

    ''' <summary>
    ''' Col1ClassCCA through Col20UCCEndOfYear carry the column number only in the name, and
    ''' Col1ClassCCA101 shares column 1. The values are unrelated, so column n needs an explicit
    ''' mapping.
    ''' </summary>
    Friend Enum rptCCASchedule
        PurchaseDate = -1689133337
        VehicleCost = -1065973853
        Col1ClassCCA = 1388754006
        Col1ClassCCA101 = -60415514
        Col2BeginningBalanceColumn = 1792755035
        Col3PurchaseColumn = -262775652
        Col4PurchaseDIEPColumn = -1599106959
        Col5SalesColumn = 11568675
        Col6SalesDIEPColumn = -571410590
        Col7SubTotal = 1518987837
        Col8UCCDIEP = 1841003169
        Col9ImmediateExpensing = 959750257
        Col10RemainderAdditions = -1183568087
        Col11AdditionsAIIP = -877626604
        Col12RemainingUCC = -1179866222
        Col13SalesToReduceAIIP = -356319384
        Col14CostAIIPPurchases = 1728438615
        Col15AdjustmentAIIP = 35153842
        Col16HalfOf = 1758423513
        Col17BaseAmount = -991886085
        Col18RateCCA = -157009560
        Col19ClaimCCA = -619317
        Col20UCCEndOfYear = -90964228
    End Enum

    Friend Enum rptCais
        lblTitle = -1386151554
        lblTotal = -176297642
        lblCode = -1608090213
        lblUnits = -2013993517
        lblDescription = 840032206
        lblTitleMain = 244679601
    End Enum

    Friend Enum rptCaisCrop
        lblSectionHeader = 488365836
        lblCropGrade = -1774235973
        lblAcres = 1022135436
        lblStartingInventory = 1815608618
        lblYield = 1018845973
        lblLandlord = -48970064
        lblQuantityProduced = -877777299
        lblQuantityPurchased = 301329352
        lblQuantitySold = 917718887
        lblQuantityUsedAsFeed = 811108042
        lblQuantityUsedAsSeed = -801771735
        lblChangeInQuantity = 155200168
        lblEndingInventory = -892139571
    End Enum

    Friend Enum rptCaisInputs
        lblStarting = 451880731
        lblEnding = 672701714
        lblSectionHeaderInputs = -1560647484
        lblSectionHeaderRec = 363767537
        lblSectionHeaderPay = -1961831123
        lblPurchased = 421941342
        lblSold = 1126033627
        lblChange = -1643744699
        lblVendor = -740660325
        lblQuantity = 920473652
    End Enum

    Friend Enum rptCaisLivestock
        lblStarting = 1009347452
        lblBirths = -9313930
        lblPurchases = -1241958984
        lblSales = -1936476628
        lblDeaths = 1702775279
        lblTransfersIn = -1736042261
        lblTransfersOut = -325959268
        lblEnding = -117233865
        lblChangeQuantity = -1481737335
        lblTotalTransfers = 1829826546
        lblSectionHeader = -322852362
    End Enum

    Friend Enum rptCaisPerish
        lblSectionHeader = 1630638049
        lblDateSold = -1179848777
        lblQuantitySold = -1550484622
        lblAmountReceived = -253326878
        lblDateReceived = 1477958698
        lblInventoryRemaining = -379474135
        lblInventoryDumped = -1164452028
    End Enum

    ''' <summary>
    ''' The comment lines only group the members. All values are explicit, so RptPurchaseAuditNumber
    ''' and RptSaleAuditNumber at the end do not follow anything.
    ''' </summary>
    Friend Enum rptCapitalAsset

        RptSerialNumber = 461622755
        RptBusinessPercent = -1994802919
        RptUseAcceleratedInvestmentIncentive = 1244049772
        RptUseDesignatedImmediateExpensingProperties = -1581451596

        RptBusinessPortion = 1285191211
        RptPersonalPortion = -475839775

        'Sales Information
        RptSaleDate = -1164334581
        RptSaleAmount = 2095682451
        RptGainOrLoss = 823576439
        RptInPossession = -230302879
        RptLastFairMarketValue = 911451385

        'Purchase Information
        RptPurchaseDate = 895902419
        RptOriginalCost = -1955685358
        RptAdjustedCost = 1575798331
        RptNetBookValue = 731617253

        RptPurchaseAuditNumber = 1529799117
        RptSaleAuditNumber = -279795519

    End Enum


    Friend Enum rptCashReconciliation

        ' NOTUSED - Message for AccrualAmount control variable declaration in rptCashReconciliation
        AccrualAmount = -1023406411
        ' NOTUSED - Message for Charges control variable declaration in rptCashReconciliation
        Charges = 138832435
        ' NOTUSED - Message for Payments control variable declaration in rptCashReconciliation
        Payments = -701182717
        ' NOTUSED - Message for Cash control variable declaration in rptCashReconciliation
        Cash = 1925850355
    End Enum

    Friend Enum rptChequeStubHeaderPayrollSub

        txtPayPeriodLabel = 1796573246
        txtChequeDateLabel = 191611064

    End Enum

    Friend Enum rptEarningsDeductionsDetails
        Title = -339737919
    End Enum

    ''' <summary>
    ''' The Caption members are explicit; CaptionHours (1399152176) and CaptionHoursRate
    ''' (2108278222) are unrelated keys.
    ''' </summary>
    Friend Enum rptEarningsDeductionsSummary
        Title = -511577293
        CaptionEmployeeInfo = -1097931887
        CaptionItx = -1145865288
        CaptionCPP = -1690312734
        CaptionEI = -554558811
        CaptionBenefits = 1205491005
        CaptionCustomDeductions = 1926987134
        CaptionGrossEarnings = 139004244
        CaptionHours = 1399152176
        CaptionPayPeriod = -1349471344
        CaptionChqNum = 1845018233
        CaptionNonCashBenefits = 1895099511
        CaptionPPIP = -1658370020
        CaptionVacPay = -1318812047
        CaptionFirstName = 608404406
        CaptionLastName = -1998248714
        CaptionNetPay = 134760614
        CaptionDate = 2059167145
        CaptionHoursRate = 2108278222
    End Enum

    Friend Enum rptEmployeeListingDetail
        Title = -1754067815
    End Enum

    Friend Enum rptEmployeeListingSummary
        Title = -99593644
    End Enum

    Friend Enum rptEmployeeYearToDate

        ' Message for rptEmployeeYearToDate.sectionReportHeaderSection.ReportName
        Title = -1253940780
    End Enum

    Friend Enum rptConversionReport
        lblReportHeader = -774874683
        lblModule = 1795697066
        lblID = 724445493
        lblError = 295428744
        lblErrorExp = 1996987165
        lblFileLocation = -477993753
    End Enum

    Friend Enum rptGeneralLedger

        Title = 1045650339
        ' The General Ledger Report requires translation services to convert
        ' MessageGeneral Ledger Report whenever needed.

    End Enum

    Friend Enum rptIncomeExpense
        Title = -688294525
    End Enum

    Friend Enum rptIncomeExpense5Year
        Title = -969261211
    End Enum

    Friend Enum rptIncomeExpenseEnterprise
        Title = -1544084950
    End Enum

    ''' <summary>
    ''' [Type] here (-297361130) differs from Common.[Type] (1827324323), and the brackets are not
    ''' part of either name.
    ''' </summary>
    Friend Enum rptInventory
        Grade = 1723741559
        [Type] = -297361130
        ChangeInQuantity = -1620387176
        EndQuantity = -354329214
        NumberSign = 1217027286
        ChangeInAmount = 1259624555
        EndAmount = -161302251
        UnitValue = 1571476175
    End Enum

    Friend Enum rptInventoryDetailReport
        Title = -137673667
    End Enum

    Friend Enum rptInventorySummaryReport
        Title = -627574330
    End Enum

    Friend Enum rptLoanDetailReport
        Title = -1747406185
    End Enum

    Friend Enum rptLoanSummaryReport
        Title = 1232206816
    End Enum

    ''' <summary>
    ''' TitleBlock15A, 15B and 15C are consecutive (-769310371, -769310370 and -769310369), so a
    ''' member without a value inserted after 15A or 15B would duplicate the next one.
    ''' </summary>
    Friend Enum rptPayrollROE

        TitleBlock15A = -769310371
        TitleBlock15B = -769310370
        TitleBlock15C = -769310369

        PayPeriod = 2073854792
        PayPeriodStartDate = -1091755664
        PayPeriodEndDate = 1716686019
        ChequeNumber = -706572771

        ROEEligibleHours = -1280344201
        ROEEligibleEarnings = 1146541099
    End Enum

    Friend Enum rptPayrollSetup

        Title = -1434398018
        ''' <summary>
        ''' T4Header2 and the eight members without values after it count up from this literal, from
        ''' 807334597 to NoVacationPay at 807334605. Changing this literal, or inserting a member
        ''' after this line, shifts all nine.
        ''' </summary>
        ReportTitle = 807334596
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        T4Header2
        Col7Header1
        Col9Header1
        ''' <summary>
        ''' SourceLabel is 807334600, the fourth member without a value after ReportTitle.
        ''' </summary>
        SourceLabel
        Col7Header2
        ''' <summary>
        ''' YourN is 807334602 and Col9Header2 after it is 807334603.
        ''' </summary>
        YourN
        Col9Header2
        PayVacationRate
        ''' <summary>
        ''' NoVacationPay ends the run at 807334605; swapping lines within the run swaps their
        ''' numbers.
        ''' </summary>
        NoVacationPay
    End Enum

    ''' <summary>
    ''' CPPEmployee (-488891531) and CPPEmployer (-488891552), and QPPEmployee (-1003442781) and
    ''' QPPEmployer (-1003442766), have no common offset. The employer key cannot be computed from
    ''' the employee key, so each is named.
    ''' </summary>
    Friend Enum rptPayrollTax
        TitleT4 = -454687926
        TitleT4Summary = 545239178
        TitleRL1 = -1625246845
        TitleRL1Summary = -724883513
        EmployeeName = -1850760163
        ChequeNumber = -1250141898
        ChequeDate = -1476302465
        GrossEarnings = -568482875
        EIEmployee = 1633212666
        EIEmployer = 423359085
        PPIPEmployee = 1664362131
        PPIPEmployer = 1617307964
        CPPEmployee = -488891531
        CPPEmployer = -488891552
        QPPEmployee = -1003442781
        QPPEmployer = -1003442766
        CPP2Employee = -613737309
        CPP2Employer = 1664807352
        QPP2Employee = -1128322219
        QPP2Employer = 1150222442
        ITXNonQuebec = 30917235
        ITXQuebec = -1927098502
    End Enum

    Friend Enum rptQuebecRemittance
        Title = 975467227
        lblQPP = -764827720
        ''' <summary>
        ''' ReturnNumber and RQAccount below take -1894554399 and -1894554398, counting up from this
        ''' negative literal.
        ''' </summary>
        lblPPIP = -1894554400
        ''' <summary>
        ''' Texts with no key of their own in the message table; each takes the value after the
        ''' member before it.
        ''' </summary>
        ReturnNumber
        RQAccount
    End Enum

    ''' <summary>
    ''' The lblBlock members here have values unrelated to the members of the same names in
    ''' frmRoeEdit, which also declares lblBlock15CLabel while this enum does not.
    ''' </summary>
    Friend Enum rptROE
        Title = 1111237558
        lblBlock15BLabel = -2035141081
        lblBlock15ALabel = -1994476798
        lblBlock13Label = -1629060901
        lblBlock12Label = -1629059942
        lblBlock11Label = -1629054499
        lblBlock10Label = -1629061988
        lblBlock9Label = 1488122112
        lblBlock8Label = -1442791003
        lblBlock7Label = -93773178
        lblBlock6Label = 1270281003
        lblBlock5Label = -1709494596
        lblBlock4Label = -345440415
        lblBlock3Label = 1716038130
        lblPayPeriod = -2138761413
        lblEnsurableEarnings = 871887942
    End Enum

    ''' <summary>
    ''' lblCPP (-1711791053) and lblRemittedCPPLabel (475195855) are separate keys, and the same
    ''' holds for the ITX and EI pairs.
    ''' </summary>
    Friend Enum rptRemittance
        Title = -1141130812
        lblITX = -1913304147
        lblRemittedPaymentLabel = -138993382
        lblRemittedITXLabel = 824111061
        lblRemittedCPPLabel = 475195855
        lblRemittedEILabel = -939725342
        lblGrossPayrollLabel = -256175383
        lblNumEmployeesLabel = 598914085
        lblNetPay = -678272105
        lblCPP = -1711791053
        lblEI = -59150722
        lblGrossPay = -1333241746
        lblChequeNumber = 1551292862
        lblEmployeeName = -1574221343
        lblChequeDate = -226970517
        lblAdvance = -1973175282
    End Enum

    Friend Enum rptRemittanceGn
        Title = -2042185425
        lblEmployeeDeduction = 787352896
        lblEmployerShare = -42665083
    End Enum

    ''' <summary>
    ''' The translation notes in the comments do not affect values. reportName, titlePart and [type]
    ''' are lower-case names that VB matches without regard to case.
    ''' </summary>
    Friend Enum rptRetainedEarnings

        posted = -478886264
        automatic = -668988202

        ' comment: This is used to translate the following:
        '          The Accounting System must make a year-end adjusting entry transferring the accumulated income and expense amounts to be distributed to the owners o -
        titlePart = -998748138
        reportName = -939811670
        ''' <summary>
        ''' [type] here is 988471163, a different key from rptBank.[type] (-1976476056) and
        ''' Common.[Type].
        ''' </summary>
        [type] = 988471163

        ' comment which allows this translation to be returned to a generic group
        transDate = -1904814963

        ' comment: This is used to translate the following:
        '          the account, separating the Current Earnings from the Capital Account. This entry must be made in the accounting records each year-end. -
        virtualDescPart = -665309030

        ' comment: These two lines do not need to be translated. The accounting terms "Current Earnings" and "Retained Earnings" - are customized to represent the - -
        '           accounting terms used for the various Business Types. These terms are: Corporations: Current Deficit, Retained Capital -
        '          The default translation for these terms is "Current Earnings" and "Retained Earnings"-                           -

        ' Title of Report Section
        curEarnColTitle = -574979793

        ' Title of Report Section
        prevAdvColTitle = -1671613115

        ' Title of Report Section
        prevDrawColTitle = 1272252632
    End Enum

    ''' <summary>
    ''' The txt members are explicit, so a new checklist line needs a member with its own literal.
    ''' </summary>
    Friend Enum rptSetupChecklist
        Header = 1561191146

        txtBusinessInfo = -1017471013
        txtPriorYearTaxReturn = 1306618245
        txtTrialBalance = -1301124109
        txtGSTReceivable = -808894861
        txtPersonalPortions = 626933633
        txtLoanBalances = 1243447454
        txtPayableListing = 2089781803
        txtReceivableListing = 1186005233
        txtPayrollInfo = 35543790
        txtAgriInvest = -1667776791
        txtCoopEquityBalances = -413911958
        txtOpeningInventoryBalances = -284897892
        txtCapitalAssetList = -213827841
        txtCreditCards = -1141812191
        txtPayrollRemittance = 20634134
        txtBankBalances = 323371210
    End Enum

    ''' <summary>
    ''' TotalA to TotalE are consecutive (158328572 to 158328576), even though IncomeTotalText and
    ''' ExpenseTotalText are declared between TotalB and TotalC. Code9936 (584165441), Code9937
    ''' (584165440) and Code9938 (584165435) run downward, so a member without a value after
    ''' Code9937 would duplicate Code9936.
    ''' </summary>
    Friend Enum rptT1163

        ' comment that one (or more) of the following is too long to fit.
        Code9936 = 584165441
        CommoditySalesIncomeTitle = 1673648357
        OtherFarmingIncomeTitle = -111493086
        SummaryOfIncomeTitle = 283955971
        SummaryOfExpenseTitle = 2098591016

        ' comment which allow them to be returned to generic (e.g. 'A', 'Total A', etc.) in English.
        TotalA = 158328572
        TotalB = 158328573
        IncomeTotalText = -249539819
        ExpenseTotalText = 1431862952
        TotalC = 158328574
        TotalD = 158328575
        TotalE = 158328576

        ' comment that one (or more) of these is too long to fit. NO PROBLEM WITH NON-GERMAN TRANSLATIONS. USE FRENCH AS AN EXAMPLE
        CommoditySalesExpenseTitle = 121334508
        AllowableExpensesTitle = -5238295
        NonAllowableExpensesTitle = -58096670
        CodeTitle = 1444512886
        LineTitle = 312859691
        AmountTitle = 11695477

        ' comment NOT CURRENT- the msgs allowing for the above translations
        SubTotalA = 1159341400
        SubTotalB = -1569541955
        SubTotalC = -3458014
        SubTotalD = 1918856287
        SubTotalE = -810027068
        T1163Ttitle = -1677489224

        SummaryOfIncomeAndExpenseTitle = 390976460
        SumIEGrossFarmingIncome = 708802207
        Minus = -2043884991
        SumIEMinusExpenses = -1239685263
        SumIENetIncomeBeforeAdj = -368389510
        MinusSmall = -401245130
        SumIELine9959 = -290224752
        SumIELine9968 = 1275859192
        Subtotal = -664359853
        SumIEOtherDeductions = 2127249424
        Add = 890311832
        SumIEOptionalInventoryAdjustment = -1380120691
        SumIEMandatoryInventoryAdjustment = 401089128
        Total = 452827451
        SumIEPartnershipInfo = -783414154
        SumIEYourShare = 82848628
        SumIENetIncomeOrLoss = -1321343036
        SumIEAfterAdjA = -869625904
        SumIEOr = -1754416641
        SumIEAfterAdjB = -869625901
        SumIEAdjustment1175 = -1262066201
        SumIENetFarmingIncomeOrLoss = -671201106
        SumIESeeNoteBelow = 299714922
        SumIEEnterAmount141 = -516144648
        Code9937 = 584165440
        Code9938 = 584165435

    End Enum

    ''' <summary>
    ''' All members are explicit; OptInvAdjCurrent (341221944) and MandInvAdjCurrent (271635261) are
    ''' separate keys.
    ''' </summary>
    Friend Enum rptT2042

        GrossIncomeTitle = 552919033
        TotalFarmExpensesTitle = -569844923
        NetIncomeBeforeAdjustments = 312035873
        OptInvAdjCurrent = 341221944

        MandInvAdjCurrent = 271635261
        NetIncomeTitle = -1204026608
        ' comment: line below not to be translated (T2042)
        T2042Title = -1596305684
    End Enum

    ''' <summary>
    ''' TaxReturn (1288260196) and TaxReport (4759456) are separate keys; the report and return
    ''' wording is chosen by name.
    ''' </summary>
    Friend Enum rptTax
        TaxReturn = 1288260196
        TaxReport = 4759456

        lblSales = 790400775
        lblCredits = -1068769747
        lblCollected = 1094150380
    End Enum

    Friend Enum rptTransactions
        Title = 977210683
    End Enum

    Friend Enum rptTrialBalance

        Title = -482303960
    End Enum

    ''' <summary>
    ''' The blank lines between members change nothing. Every Caption member and Title is explicit,
    ''' so a new caption needs its own literal.
    ''' </summary>
    Friend Enum rptWCBRemit

        CaptionEmployeeName = -826756074

        CaptionChequeNum = -1208052894

        CaptionWCBRate = -630942293

        CaptionChequeDate = 240134930

        CaptionWCBAmount = -60768763

        CaptionWCBEligiblePay = -1043640224

        Title = -1748993619

        CaptionWCBYTD = -1551688510

        CaptionWCBMax = 1365411873

        CaptionGrossPay = -956672539
    End Enum

End Class
