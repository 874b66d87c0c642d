''' <summary>
''' Holds one preferences record as normalized property values and decides whether that record may
''' be inserted, updated or deleted. The constructors fill the fields either with empty strings only
''' or from a full argument list, and the property setters then trim strings and turn Nothing into
''' String.Empty. IsValidForInsert and IsValidForUpdate both run IsValidForInsertUpdateGen, which
''' checks fields in a fixed order against the length and range constants, the mgrGXStatic code
''' lists and the foreign records fetched by the Get methods. It records the first failure through
''' glbError and stops there. IsValidForDelete only confirms through prvGXPreferences that the
''' PreferenceID is still stored, and the remaining helpers derive printer names, combined invoice
''' terms and whether payroll is active.
''' </summary>
Friend Class clsGXPreferences

    ''' <summary>
    ''' Column positions in prvGXPreferences' SELECT list, in the same order; MapToObject reads each
    ''' value by this index.
    ''' </summary>
    Friend Enum Columns
        ''' <summary>
        ''' RowID is 0 and each later member adds 1, ending with ShowContactsLastNameFirst at 67.
        ''' Adding, removing or reordering a member shifts every index after it, so the enum and the
        ''' column order it reads must change together.
        ''' </summary>
        RowID
        PreferenceID
        Password
        SubtractTaxesFromTotal
        ShowPrintDateOnReports
        ShowNextTransactionNumber
        BackupReminderDays
        ShowReversed
        ShowDocumentNumberUsedWarning
        DefaultDate
        AgriStabilityProvince
        ShowStartupScreen
        ShowPSA
        ShowDetailedInventory
        ShowTransactionsCommodities
        ChequingAccountID
        GSTReceivableContactID
        GSTPayableContactID
        PSTReceivableContactID
        PSTPayableContactID
        POSCashContactID
        POSBankAccountID
        ShowCashFlowInventoryRows
        ShowCashFlowLastYearColumn
        InvoiceCopiesToPrint
        NextInvoiceNumber
        InvoicePrinterName
        StatementCopiesToPrint
        StatementPrinterName
        StatementFormat
        PrintCompanyNameOnStatement
        StatementMessage
        ChequePrinterName
        ChequeTemplateID
        ChequePrintImmediately
        ImagesFolder
        AppUserID
        AppPassword
        FairMarketValueView
        ShowCapitalAssets
        ShowPOS
        ShowEnterprises
        ShowBenchmarking
        ShowBudget
        ShowCashflow
        ShowAssetDepreciation
        ShowOptMandInventory
        ShowFMV
        ShowBankRec
        ShowLoanCalculator
        ShowDataImport
        ShowDataExport
        ShowStatements
        ShowCheques
        ReportLogoLeft
        ReportLogoRight
        ReportFooter
        InvoiceTemplate
        InvoiceDateFormat
        InvoiceShowUnitPrice
        InvoiceFont
        InvoiceColour
        InvoiceLogo
        InvoiceGreeting
        InvoiceTerms1
        InvoiceTerms2
        ShowPayroll
        ShowContactsLastNameFirst
    End Enum

    ''' <summary>
    ''' Field identifiers passed as the second argument to glbError.SetError, so an error names the
    ''' field that failed. The members follow Columns in the same order, offset by 563: PreferenceID
    ''' is 564, Password is 565 and ShowContactsLastNameFirst is 630.
    ''' </summary>
    Friend Enum menmFields
        RowID = 563 ' *** Start at 563
        PreferenceID
        Password
        SubtractTaxesFromTotal
        ShowPrintDateOnReports
        ShowNextTransactionNumber
        BackupReminderDays
        ShowReversed
        ShowDocumentNumberUsedWarning
        DefaultDate
        AgriStabilityProvince
        ShowStartupScreen
        ShowPSA
        ShowDetailedInventory
        ShowTransactionsCommodities
        ChequingAccountID
        GSTReceivableContactID
        GSTPayableContactID
        PSTReceivableContactID
        PSTPayableContactID
        POSCashContactID
        POSBankAccountID
        ShowCashFlowInventoryRows
        ShowCashFlowLastYearColumn
        InvoiceCopiesToPrint
        NextInvoiceNumber
        InvoicePrinterName
        StatementCopiesToPrint
        StatementPrinterName
        StatementFormat
        PrintCompanyNameOnStatement
        StatementMessage
        ChequePrinterName
        ChequeTemplateID
        ChequePrintImmediately
        ImagesFolder
        AppUserID
        AppPassword
        FairMarketValueView
        ShowCapitalAssets
        ShowPOS
        ShowEnterprises
        ShowBenchmarking
        ShowBudget
        ShowCashflow
        ShowAssetDepreciation
        ShowOptMandInventory
        ShowFMV
        ShowBankRec
        ShowLoanCalculator
        ShowDataImport
        ShowDataExport
        ShowStatements
        ShowCheques
        ReportLogoLeft
        ReportLogoRight
        ReportFooter
        InvoiceTemplate
        InvoiceDateFormat
        InvoiceShowUnitPrice
        InvoiceFont
        InvoiceColour
        InvoiceLogo
        InvoiceGreeting
        InvoiceTerms1
        InvoiceTerms2
        ShowPayroll
        ShowContactsLastNameFirst

    End Enum

    ''' <summary>
    ''' The password limit is 0 to 8 characters, measured after the setter trims the value. Each
    ''' Min/Max pair below feeds a matching check in IsValidForInsertUpdateGen. Length pairs are
    ''' compared with Len of the stored string, and value pairs with the stored Integer.
    ''' </summary>
    Friend Const mcintPasswordMinLength = 0
    Friend Const mcintPasswordMaxLength = 8
    '
    Friend Const mcintBackupReminderDaysMinValue = 1
    Friend Const mcintBackupReminderDaysMaxValue = 100
    '
    Friend Const mcintInvoiceCopiesToPrintMinValue = 0
    ''' <summary>
    ''' 99999999 lies well below the Integer maximum of 2147483647, so this upper bound can be
    ''' compared with an Integer field without overflow. The same bound is used for
    ''' NextInvoiceNumber and StatementCopiesToPrint.
    ''' </summary>
    Friend Const mcintInvoiceCopiesToPrintMaxValue = 99999999
    '
    Friend Const mcintNextInvoiceNumberMinValue = 0
    Friend Const mcintNextInvoiceNumberMaxValue = 99999999
    '
    Friend Const mcintInvoicePrinterNameMinLength = 0
    Friend Const mcintInvoicePrinterNameMaxLength = 500
    '
    Friend Const mcintStatementCopiesToPrintMinValue = 0
    Friend Const mcintStatementCopiesToPrintMaxValue = 99999999
    '
    Friend Const mcintStatementPrinterNameMinLength = 0
    Friend Const mcintStatementPrinterNameMaxLength = 500
    '
    Friend Const mcintStatementMessageMinLength = 0
    ''' <summary>
    ''' The statement message may hold at most 240 characters after trimming. A 241-character
    ''' message fails with StringTooLargeForField.
    ''' </summary>
    Friend Const mcintStatementMessageMaxLength = 240
    '
    Friend Const mcintChequePrinterNameMinLength = 0
    Friend Const mcintChequePrinterNameMaxLength = 500
    '
    Friend Const mcintImagesFolderMinLength = 0
    Friend Const mcintImagesFolderMaxLength = 1000
    '
    Friend Const mcintAppUserIDMinLength = 0
    ''' <summary>
    ''' AppUserID allows up to 64 characters and AppPassword up to 100. Both are measured after the
    ''' setters trim surrounding spaces.
    ''' </summary>
    Friend Const mcintAppUserIDMaxLength = 64
    Friend Const mcintAppPasswordMinLength = 0
    Friend Const mcintAppPasswordMaxLength = 100
    '
    Friend Const mcintInvoiceFontMinLength = 0
    Friend Const mcintInvoiceFontMaxLength = 50
    '
    Friend Const mcintInvoiceGreetingMinLength = 0
    Friend Const mcintInvoiceGreetingMaxLength = 100
    '
    Friend Const mcintInvoiceTerms1MinLength = 0
    Friend Const mcintInvoiceTerms1MaxLength = 100
    '
    Friend Const mcintInvoiceTerms2MinLength = 0
    Friend Const mcintInvoiceTerms2MaxLength = 100

    'local variable(s) to hold property value(s)
    Protected mstrRowID As String 'local copy
    Protected mstrPreferenceID As String 'local copy
    Protected mstrPassword As String 'local copy
    Protected mblnSubtractTaxesFromTotal As Boolean 'local copy
    Protected mblnShowPrintDateOnReports As Boolean 'local copy
    Protected mblnShowNextTransactionNumber As Boolean 'local copy
    Protected mintBackupReminderDays As Integer 'local copy
    Protected mblnShowReversed As Boolean 'local copy
    Protected mblnShowDocumentNumberUsedWarning As Boolean 'local copy
    ''' <summary>
    ''' Integer code that passes validation only if it appears in the mgrGXStatic DefaultDate list.
    ''' The setter itself accepts any Integer.
    ''' </summary>
    Protected mintDefaultDate As Integer 'local copy
    ''' <summary>
    ''' Must be a code in the mgrGXStatic Province list. Neither constructor pre-sets this string,
    ''' so it stays Nothing until a value is assigned.
    ''' </summary>
    Protected mstrAgriStabilityProvince As String 'local copy
    Protected mblnShowStartupScreen As Boolean 'local copy
    Protected mblnShowPSA As Boolean
    Protected mblnShowDetailedInventory As Boolean 'local copy
    Protected mblnShowTransactionsCommodities As Boolean 'local copy
    Protected mstrChequingAccountID As String 'local copy
    Protected mstrGSTReceivableContactID As String 'local copy
    Protected mstrGSTPayableContactID As String 'local copy
    Protected mstrPSTReceivableContactID As String 'local copy
    Protected mstrPSTPayableContactID As String 'local copy
    Protected mstrPOSCashContactID As String 'local copy
    Protected mstrPOSBankAccountID As String 'local copy
    Protected mblnShowCashFlowInventoryRows As Boolean 'local copy
    Protected mblnShowCashFlowLastYearColumn As Boolean 'local copy
    Protected mintInvoiceCopiesToPrint As Integer 'local copy
    Protected mintNextInvoiceNumber As Integer 'local copy
    Protected mstrInvoicePrinterName As String 'local copy
    Protected mintStatementCopiesToPrint As Integer 'local copy
    Protected mstrStatementPrinterName As String 'local copy
    ''' <summary>
    ''' Validated against the mgrGXStatic StatementFormat list. Like AgriStabilityProvince, neither
    ''' constructor pre-sets it to String.Empty.
    ''' </summary>
    Protected mstrStatementFormat As String
    Protected mblnPrintCompanyNameOnStatement As Boolean
    Protected mstrStatementMessage As String 'local copy
    Protected mstrChequePrinterName As String 'local copy
    Protected mstrChequeTemplateID As String 'local copy
    Protected mblnChequePrintImmediately As Boolean 'local copy
    Protected mstrImagesFolder As String 'local copy
    Protected mstrAppUserID As String 'local copy
    Protected mstrAppPassword As String 'local copy
    ''' <summary>
    ''' Integer code checked against the mgrGXStatic FairMarketValueView list during validation.
    ''' </summary>
    Protected mintFairMarketValueView As Integer 'local copy
    Protected mblnShowCapitalAssets As Boolean 'local copy
    Protected mblnShowPOS As Boolean 'local copy
    Protected mblnShowEnterprises As Boolean 'local copy
    Protected mblnShowBenchmarking As Boolean 'local copy
    Protected mblnShowBudget As Boolean 'local copy
    Protected mblnShowCashflow As Boolean 'local copy
    Protected mblnShowAssetDepreciation As Boolean 'local copy
    Protected mblnShowOptMandInventory As Boolean 'local copy
    Protected mblnShowFMV As Boolean 'local copy
    Protected mblnShowBankRec As Boolean 'local copy
    Protected mblnShowLoanCalculator As Boolean 'local copy
    Protected mblnShowDataImport As Boolean 'local copy
    Protected mblnShowDataExport As Boolean 'local copy
    Protected mblnShowStatements As Boolean 'local copy
    Protected mblnShowCheques As Boolean 'local copy
    ''' <summary>
    ''' The left and right report logos and the invoice logo hold image bytes by reference. Clone
    ''' shares these arrays with its copy, so changing an element through one object also shows in
    ''' the other.
    ''' </summary>
    Protected mbytReportLogoLeft() As Byte 'local copy
    Protected mbytReportLogoRight() As Byte 'local copy
    Protected mstrReportFooter As String 'local copy
    Protected mintInvoiceTemplate As Integer 'local copy
    Protected mstrInvoiceDateFormat As String 'local copy
    Protected mblnInvoiceShowUnitPrice As Boolean 'local copy
    Protected mstrInvoiceFont As String 'local copy
    ''' <summary>
    ''' No validation step reads InvoiceColour, so any Integer is kept as is.
    ''' </summary>
    Protected mintInvoiceColour As Integer 'local copy
    Protected mbytInvoiceLogo() As Byte 'local copy
    Protected mstrInvoiceGreeting As String 'local copy
    Protected mstrInvoiceTerms1 As String 'local copy
    Protected mstrInvoiceTerms2 As String
    Protected mblnShowPayroll As Boolean
    Protected mblnShowContactsLastNameFirst As Boolean
    '

    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' This key is returned by GetListKey and looked up by IsValidForDeleteGen. It is normalized
    ''' the same way as RowID.
    ''' </summary>
    Public Property PreferenceID() As String
        Get
            PreferenceID = mstrPreferenceID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPreferenceID = String.Empty
            Else
                mstrPreferenceID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is trimmed before it is stored, so "  ab12  " becomes "ab12", which is 4
    ''' characters and passes the 8-character limit. Surrounding spaces can never become part of a
    ''' password set through this property.
    ''' </summary>
    Public Property Password() As String
        Get
            Password = mstrPassword
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPassword = String.Empty
            Else
                mstrPassword = Value.Trim
            End If
        End Set
    End Property

    Public Property SubtractTaxesFromTotal() As Boolean
        Get
            SubtractTaxesFromTotal = mblnSubtractTaxesFromTotal
        End Get
        Set(ByVal Value As Boolean)
            mblnSubtractTaxesFromTotal = Value
        End Set
    End Property

    Public Property ShowPrintDateOnReports() As Boolean
        Get
            ShowPrintDateOnReports = mblnShowPrintDateOnReports
        End Get
        Set(ByVal Value As Boolean)
            mblnShowPrintDateOnReports = Value
        End Set
    End Property

    Public Property ShowNextTransactionNumber() As Boolean
        Get
            ShowNextTransactionNumber = mblnShowNextTransactionNumber
        End Get
        Set(ByVal Value As Boolean)
            mblnShowNextTransactionNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores any Integer, including 0 or negative values. The 1..100 range is enforced
    ''' only when IsValidForInsertUpdateGen runs.
    ''' </summary>
    Public Property BackupReminderDays() As Integer
        Get
            BackupReminderDays = mintBackupReminderDays
        End Get
        Set(ByVal Value As Integer)
            mintBackupReminderDays = Value
        End Set
    End Property

    Public Property ShowReversed() As Boolean
        Get
            ShowReversed = mblnShowReversed
        End Get
        Set(ByVal Value As Boolean)
            mblnShowReversed = Value
        End Set
    End Property

    Public Property ShowDocumentNumberUsedWarning() As Boolean
        Get
            ShowDocumentNumberUsedWarning = mblnShowDocumentNumberUsedWarning
        End Get
        Set(ByVal Value As Boolean)
            mblnShowDocumentNumberUsedWarning = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds a code rather than a date. Validation accepts it only if mgrGXStatic.StExists finds it
    ''' in the DefaultDate list.
    ''' </summary>
    Public Property DefaultDate() As Integer
        Get
            DefaultDate = mintDefaultDate
        End Get
        Set(ByVal Value As Integer)
            mintDefaultDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Trimming here removes padding before StExists compares the value with the Province list.
    ''' </summary>
    Public Property AgriStabilityProvince() As String
        Get
            AgriStabilityProvince = mstrAgriStabilityProvince
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAgriStabilityProvince = String.Empty
            Else
                mstrAgriStabilityProvince = Value.Trim
            End If
        End Set
    End Property

    Public Property ShowStartupScreen() As Boolean
        Get
            ShowStartupScreen = mblnShowStartupScreen
        End Get
        Set(ByVal Value As Boolean)
            mblnShowStartupScreen = Value
        End Set
    End Property

    Public Property ShowPSA() As Boolean
        Get
            Return mblnShowPSA
        End Get
        Set(value As Boolean)
            mblnShowPSA = value
        End Set
    End Property

    Public Property ShowDetailedInventory() As Boolean
        Get
            ShowDetailedInventory = mblnShowDetailedInventory
        End Get
        Set(ByVal Value As Boolean)
            mblnShowDetailedInventory = Value
        End Set
    End Property

    Public Property ShowTransactionsCommodities() As Boolean
        Get
            ShowTransactionsCommodities = mblnShowTransactionsCommodities
        End Get
        Set(ByVal Value As Boolean)
            mblnShowTransactionsCommodities = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds an account key. An empty value makes GetChequingAccount return Nothing without any
    ''' lookup, and validation then rejects the key as a required foreign key.
    ''' </summary>
    Public Property ChequingAccountID() As String
        Get
            ChequingAccountID = mstrChequingAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrChequingAccountID = String.Empty
            Else
                mstrChequingAccountID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' The GST and PST receivable and payable keys and POSCashContactID share one rule in
    ''' validation. Each is required, must be 36 characters long and must resolve through
    ''' prvGXContacts.GetByKey.
    ''' </summary>
    Public Property GSTReceivableContactID() As String
        Get
            GSTReceivableContactID = mstrGSTReceivableContactID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrGSTReceivableContactID = String.Empty
            Else
                mstrGSTReceivableContactID = Value.Trim
            End If
        End Set
    End Property

    Public Property GSTPayableContactID() As String
        Get
            GSTPayableContactID = mstrGSTPayableContactID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrGSTPayableContactID = String.Empty
            Else
                mstrGSTPayableContactID = Value.Trim
            End If
        End Set
    End Property

    Public Property PSTReceivableContactID() As String
        Get
            PSTReceivableContactID = mstrPSTReceivableContactID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPSTReceivableContactID = String.Empty
            Else
                mstrPSTReceivableContactID = Value.Trim
            End If
        End Set
    End Property

    Public Property PSTPayableContactID() As String
        Get
            PSTPayableContactID = mstrPSTPayableContactID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPSTPayableContactID = String.Empty
            Else
                mstrPSTPayableContactID = Value.Trim
            End If
        End Set
    End Property

    Public Property POSCashContactID() As String
        Get
            POSCashContactID = mstrPOSCashContactID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPOSCashContactID = String.Empty
            Else
                mstrPOSCashContactID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validated like ChequingAccountID: it must be 36 characters, resolve through prvGXAccounts,
    ''' have a type code found within "BR" and be postable.
    ''' </summary>
    Public Property POSBankAccountID() As String
        Get
            POSBankAccountID = mstrPOSBankAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPOSBankAccountID = String.Empty
            Else
                mstrPOSBankAccountID = Value.Trim
            End If
        End Set
    End Property

    Public Property ShowCashFlowInventoryRows() As Boolean
        Get
            ShowCashFlowInventoryRows = mblnShowCashFlowInventoryRows
        End Get
        Set(ByVal Value As Boolean)
            mblnShowCashFlowInventoryRows = Value
        End Set
    End Property

    Public Property ShowCashFlowLastYearColumn() As Boolean
        Get
            ShowCashFlowLastYearColumn = mblnShowCashFlowLastYearColumn
        End Get
        Set(ByVal Value As Boolean)
            mblnShowCashFlowLastYearColumn = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores any Integer. The 0..99999999 range is checked only during validation, so
    ''' -1 is accepted here and rejected later.
    ''' </summary>
    Public Property InvoiceCopiesToPrint() As Integer
        Get
            InvoiceCopiesToPrint = mintInvoiceCopiesToPrint
        End Get
        Set(ByVal Value As Integer)
            mintInvoiceCopiesToPrint = Value
        End Set
    End Property

    ''' <summary>
    ''' The 0..99999999 range is enforced only by IsValidForInsertUpdateGen.
    ''' </summary>
    Public Property NextInvoiceNumber() As Integer
        Get
            NextInvoiceNumber = mintNextInvoiceNumber
        End Get
        Set(ByVal Value As Integer)
            mintNextInvoiceNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty name passes validation, since only lengths above 500 are rejected.
    ''' GetInvoicePrinterOrDefault hands the stored name to utlLocal.GetPrinterOrDefault.
    ''' </summary>
    Public Property InvoicePrinterName() As String
        Get
            InvoicePrinterName = mstrInvoicePrinterName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrInvoicePrinterName = String.Empty
            Else
                mstrInvoicePrinterName = Value.Trim
            End If
        End Set
    End Property

    Public Property StatementCopiesToPrint() As Integer
        Get
            StatementCopiesToPrint = mintStatementCopiesToPrint
        End Get
        Set(ByVal Value As Integer)
            mintStatementCopiesToPrint = Value
        End Set
    End Property

    Public Property StatementPrinterName() As String
        Get
            StatementPrinterName = mstrStatementPrinterName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrStatementPrinterName = String.Empty
            Else
                mstrStatementPrinterName = Value.Trim
            End If
        End Set
    End Property


    ''' <summary>
    ''' The setter removes leading and trailing spaces before IsValidForInsertUpdateGen checks the
    ''' value against the StatementFormat list through StExists.
    ''' </summary>
    Public Property StatementFormat() As String
        Get
            Return mstrStatementFormat
        End Get
        Set(value As String)
            If value Is Nothing Then
                mstrStatementFormat = String.Empty
            Else
                mstrStatementFormat = value.Trim
            End If
        End Set
    End Property
    Public Property PrintCompanyNameOnStatement() As Boolean
        Get
            Return mblnPrintCompanyNameOnStatement
        End Get
        Set(value As Boolean)
            mblnPrintCompanyNameOnStatement = value
        End Set
    End Property

    ''' <summary>
    ''' The value is trimmed before it is stored, and validation caps the trimmed length at 240
    ''' characters.
    ''' </summary>
    Public Property StatementMessage() As String
        Get
            StatementMessage = mstrStatementMessage
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrStatementMessage = String.Empty
            Else
                mstrStatementMessage = Value.Trim
            End If
        End Set
    End Property

    Public Property ChequePrinterName() As String
        Get
            ChequePrinterName = mstrChequePrinterName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrChequePrinterName = String.Empty
            Else
                mstrChequePrinterName = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' This key is optional. Validation accepts an empty value, but a non-empty one must be 36
    ''' characters long and resolve through prvGXChequeTemplates.
    ''' </summary>
    Public Property ChequeTemplateID() As String
        Get
            ChequeTemplateID = mstrChequeTemplateID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrChequeTemplateID = String.Empty
            Else
                mstrChequeTemplateID = Value.Trim
            End If
        End Set
    End Property

    Public Property ChequePrintImmediately() As Boolean
        Get
            ChequePrintImmediately = mblnChequePrintImmediately
        End Get
        Set(ByVal Value As Boolean)
            mblnChequePrintImmediately = Value
        End Set
    End Property

    ''' <summary>
    ''' The trimmed folder path may hold up to 1000 characters.
    ''' </summary>
    Public Property ImagesFolder() As String
        Get
            ImagesFolder = mstrImagesFolder
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrImagesFolder = String.Empty
            Else
                mstrImagesFolder = Value.Trim
            End If
        End Set
    End Property

    Public Property AppUserID() As String
        Get
            AppUserID = mstrAppUserID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAppUserID = String.Empty
            Else
                mstrAppUserID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is trimmed like Password but has a 100-character limit instead of 8.
    ''' </summary>
    Public Property AppPassword() As String
        Get
            AppPassword = mstrAppPassword
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAppPassword = String.Empty
            Else
                mstrAppPassword = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validation accepts only codes present in the mgrGXStatic FairMarketValueView list.
    ''' </summary>
    Public Property FairMarketValueView() As Integer
        Get
            FairMarketValueView = mintFairMarketValueView
        End Get
        Set(ByVal Value As Integer)
            mintFairMarketValueView = Value
        End Set
    End Property

    Public Property ShowCapitalAssets() As Boolean
        Get
            ShowCapitalAssets = mblnShowCapitalAssets
        End Get
        Set(ByVal Value As Boolean)
            mblnShowCapitalAssets = Value
        End Set
    End Property

    Public Property ShowPOS() As Boolean
        Get
            ShowPOS = mblnShowPOS
        End Get
        Set(ByVal Value As Boolean)
            mblnShowPOS = Value
        End Set
    End Property

    Public Property ShowEnterprises() As Boolean
        Get
            ShowEnterprises = mblnShowEnterprises
        End Get
        Set(ByVal Value As Boolean)
            mblnShowEnterprises = Value
        End Set
    End Property

    Public Property ShowBenchmarking() As Boolean
        Get
            ShowBenchmarking = mblnShowBenchmarking
        End Get
        Set(ByVal Value As Boolean)
            mblnShowBenchmarking = Value
        End Set
    End Property

    Public Property ShowBudget() As Boolean
        Get
            ShowBudget = mblnShowBudget
        End Get
        Set(ByVal Value As Boolean)
            mblnShowBudget = Value
        End Set
    End Property

    Public Property ShowCashflow() As Boolean
        Get
            ShowCashflow = mblnShowCashflow
        End Get
        Set(ByVal Value As Boolean)
            mblnShowCashflow = Value
        End Set
    End Property

    Public Property ShowAssetDepreciation() As Boolean
        Get
            ShowAssetDepreciation = mblnShowAssetDepreciation
        End Get
        Set(ByVal Value As Boolean)
            mblnShowAssetDepreciation = Value
        End Set
    End Property

    Public Property ShowOptMandInventory() As Boolean
        Get
            ShowOptMandInventory = mblnShowOptMandInventory
        End Get
        Set(ByVal Value As Boolean)
            mblnShowOptMandInventory = Value
        End Set
    End Property

    Public Property ShowFMV() As Boolean
        Get
            ShowFMV = mblnShowFMV
        End Get
        Set(ByVal Value As Boolean)
            mblnShowFMV = Value
        End Set
    End Property

    Public Property ShowBankRec() As Boolean
        Get
            ShowBankRec = mblnShowBankRec
        End Get
        Set(ByVal Value As Boolean)
            mblnShowBankRec = Value
        End Set
    End Property

    Public Property ShowLoanCalculator() As Boolean
        Get
            ShowLoanCalculator = mblnShowLoanCalculator
        End Get
        Set(ByVal Value As Boolean)
            mblnShowLoanCalculator = Value
        End Set
    End Property

    Public Property ShowDataImport() As Boolean
        Get
            ShowDataImport = mblnShowDataImport
        End Get
        Set(ByVal Value As Boolean)
            mblnShowDataImport = Value
        End Set
    End Property

    Public Property ShowDataExport() As Boolean
        Get
            ShowDataExport = mblnShowDataExport
        End Get
        Set(ByVal Value As Boolean)
            mblnShowDataExport = Value
        End Set
    End Property

    Public Property ShowStatements() As Boolean
        Get
            ShowStatements = mblnShowStatements
        End Get
        Set(ByVal Value As Boolean)
            mblnShowStatements = Value
        End Set
    End Property

    Public Property ShowCheques() As Boolean
        Get
            ShowCheques = mblnShowCheques
        End Get
        Set(ByVal Value As Boolean)
            mblnShowCheques = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter pass the array reference straight through, without the
    ''' Nothing-to-empty mapping used for strings, so a logo may be Nothing. No validation step
    ''' checks logo size or content.
    ''' </summary>
    Public Property ReportLogoLeft() As Byte()
        Get
            ReportLogoLeft = mbytReportLogoLeft
        End Get
        Set(ByVal Value() As Byte)
            mbytReportLogoLeft = Value
        End Set
    End Property

    Public Property ReportLogoRight() As Byte()
        Get
            ReportLogoRight = mbytReportLogoRight
        End Get
        Set(ByVal Value() As Byte)
            mbytReportLogoRight = Value
        End Set
    End Property

    Public Property ReportFooter() As String
        Get
            ReportFooter = mstrReportFooter
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrReportFooter = String.Empty
            Else
                mstrReportFooter = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validation accepts only codes present in the mgrGXStatic InvoiceTemplate list.
    ''' </summary>
    Public Property InvoiceTemplate() As Integer
        Get
            InvoiceTemplate = mintInvoiceTemplate
        End Get
        Set(ByVal Value As Integer)
            mintInvoiceTemplate = Value
        End Set
    End Property

    ''' <summary>
    ''' Validation requires the trimmed value to appear in the mgrGXStatic InvoiceDateFormat list.
    ''' </summary>
    Public Property InvoiceDateFormat() As String
        Get
            InvoiceDateFormat = mstrInvoiceDateFormat
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrInvoiceDateFormat = String.Empty
            Else
                mstrInvoiceDateFormat = Value.Trim
            End If
        End Set
    End Property

    Public Property InvoiceShowUnitPrice() As Boolean
        Get
            InvoiceShowUnitPrice = mblnInvoiceShowUnitPrice
        End Get
        Set(ByVal Value As Boolean)
            mblnInvoiceShowUnitPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' The trimmed font name may hold up to 50 characters.
    ''' </summary>
    Public Property InvoiceFont() As String
        Get
            InvoiceFont = mstrInvoiceFont
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrInvoiceFont = String.Empty
            Else
                mstrInvoiceFont = Value.Trim
            End If
        End Set
    End Property

    Public Property InvoiceColour() As Integer
        Get
            InvoiceColour = mintInvoiceColour
        End Get
        Set(ByVal Value As Integer)
            mintInvoiceColour = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the given array reference as is, like the report logos. Clone shares it with the
    ''' copy.
    ''' </summary>
    Public Property InvoiceLogo() As Byte()
        Get
            InvoiceLogo = mbytInvoiceLogo
        End Get
        Set(ByVal Value() As Byte)
            mbytInvoiceLogo = Value
        End Set
    End Property

    Public Property InvoiceGreeting() As String
        Get
            InvoiceGreeting = mstrInvoiceGreeting
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrInvoiceGreeting = String.Empty
            Else
                mstrInvoiceGreeting = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' InvoiceTerms1 and InvoiceTerms2 are each capped at 100 characters. GetInvoiceTerms joins
    ''' them into one block of text.
    ''' </summary>
    Public Property InvoiceTerms1() As String
        Get
            InvoiceTerms1 = mstrInvoiceTerms1
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrInvoiceTerms1 = String.Empty
            Else
                mstrInvoiceTerms1 = Value.Trim
            End If
        End Set
    End Property

    Public Property InvoiceTerms2() As String
        Get
            InvoiceTerms2 = mstrInvoiceTerms2
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrInvoiceTerms2 = String.Empty
            Else
                mstrInvoiceTerms2 = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' This flag is only half of IsPayrollOn. mgrGXActivation must also report payroll as Activated
    ''' before payroll counts as on.
    ''' </summary>
    Public Property ShowPayroll() As Boolean
        Get
            Return mblnShowPayroll
        End Get
        Set(value As Boolean)
            mblnShowPayroll = value
        End Set
    End Property

    Public Property ShowContactsLastNameFirst() As Boolean
        Get
            Return mblnShowContactsLastNameFirst
        End Get
        Set(value As Boolean)
            mblnShowContactsLastNameFirst = value
        End Set
    End Property

    '
    Public Function IsValidForInsertUpdateGen() As Boolean
        'insure valid length of rowid

        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            ' Reached when RowID has a length other than 0 or 36. This is the first of a fixed
            ' sequence of checks, and each one records a single error and returns False at once,
            ' so only the earliest failing field is ever reported.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        'insure valid length of preferenceid

        If Len(mstrPreferenceID) <> 0 And Len(mstrPreferenceID) <> 36 Then
            ' The same 0-or-36 rule applies to PreferenceID. Only the length is tested, so any
            ' 36-character string passes, whatever its characters.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PreferenceID, "PreferenceID", "", "")
            Return False
        End If

        'insure password is valid length
        If Len(mstrPassword) > mcintPasswordMaxLength Then
            ' Reached when the trimmed password exceeds 8 characters. A 9-character password fails
            ' here, while an empty one passes.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Password, "Password", "", "")
            Return False
        End If

        If Len(mstrPassword) < mcintPasswordMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Password, "Password", "", "")
            Return False
        End If

        'insure BackupReminderDays is within min/max range

        If mintBackupReminderDays < mcintBackupReminderDaysMinValue Or mintBackupReminderDays > mcintBackupReminderDaysMaxValue Then
            ' Fires for values outside 1..100, such as 0 or 150. Unlike the length checks, this
            ' call passes the two bounds as the last two SetError arguments.
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.BackupReminderDays, "BackupReminderDays", mcintBackupReminderDaysMinValue.ToString, mcintBackupReminderDaysMaxValue.ToString)
            Return False
        End If

        'insure defaultdate exists
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.DefaultDate, mintDefaultDate) Then
            ' StExists checks the integer code against the DefaultDate list held by mgrGXStatic. A
            ' code missing from that list is reported as NotWithinEnumLimits.
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.DefaultDate, "DefaultDate", "", "")
            Return False
        End If

        'insure agristabilityprovince exists
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrAgriStabilityProvince) Then
            ' The province code is a string, so StExists is called here with a string list
            ' selector rather than an integer one.
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.AgriStabilityProvince, "AgriStabilityProvince", "", "")
            Return False
        End If


        'insure valid length of chequingaccountid

        'insure not NULL chequingaccountid

        'insure chequingaccountid exists

        'insure chequingaccountid is postable chartered account

        If Len(mstrChequingAccountID) <> 0 And Len(mstrChequingAccountID) <> 36 Then
            ' Reached when the account key length is neither 0 nor 36, for example a 32-character
            ' key without hyphens.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
            Return False
        End If

        ' An empty key passes the length test above, so emptiness is rejected separately as a
        ' required foreign key. Without this step, the Nothing that GetChequingAccount returns for
        ' an empty key would be reported as a missing record instead.
        If mstrChequingAccountID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
            Return False
        End If

        ' The account is fetched once and reused for the existence, type and postable checks
        ' below, so this field costs a single lookup through prvGXAccounts.
        Dim objChequingAccount As clsGXAccounts = Me.GetChequingAccount
        If objChequingAccount Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
            Return False
        End If

        ' InStr searches for TypeCode inside the string "BR". A TypeCode of "B", "R" or "BR" gives
        ' a position of 1 or more and passes, while a TypeCode such as "A" gives 0 and is
        ' rejected.
        If InStr("BR", objChequingAccount.TypeCode) = 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
            Return False
        End If

        ' An account of an accepted type still fails if IsPostable is False. That failure is
        ' reported with AccountWrongClassCode, not AccountWrongTypeCode.
        If objChequingAccount.IsPostable = False Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
            Return False
        End If


        'insure valid length of gstreceivablecontactid

        'insure not NULL gstreceivablecontactid

        'insure gstreceivablecontactid exists

        If Len(mstrGSTReceivableContactID) <> 0 And Len(mstrGSTReceivableContactID) <> 36 Then
            ' Each contact key goes through the same three steps: a length of 0 or 36, a non-empty
            ' value, and a record that resolves through prvGXContacts. No step inspects the
            ' contact's own fields.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.GSTReceivableContactID, "GSTReceivableContactID", "", "")
            Return False
        End If

        If mstrGSTReceivableContactID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.GSTReceivableContactID, "GSTReceivableContactID", "", "")
            Return False
        End If

        ' The Get call performs the lookup. Its result is only tested for Nothing and then
        ' discarded.
        If Me.GetGSTReceivableContact Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.GSTReceivableContactID, "GSTReceivableContactID", "", "")
            Return False
        End If


        'insure valid length of gstpayablecontactid

        'insure not NULL gstpayablecontactid

        'insure gstpayablecontactid exists

        If Len(mstrGSTPayableContactID) <> 0 And Len(mstrGSTPayableContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.GSTPayableContactID, "GSTPayableContactID", "", "")
            Return False
        End If

        If mstrGSTPayableContactID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.GSTPayableContactID, "GSTPayableContactID", "", "")
            Return False
        End If

        ' The GST payable contact needs a record of its own, even when its key matches the
        ' receivable key.
        If Me.GetGSTPayableContact Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.GSTPayableContactID, "GSTPayableContactID", "", "")
            Return False
        End If


        'insure valid length of pstreceivablecontactid

        'insure not NULL pstreceivablecontactid

        'insure pstreceivablecontactid exists

        If Len(mstrPSTReceivableContactID) <> 0 And Len(mstrPSTReceivableContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PSTReceivableContactID, "PSTReceivableContactID", "", "")
            Return False
        End If

        If mstrPSTReceivableContactID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.PSTReceivableContactID, "PSTReceivableContactID", "", "")
            Return False
        End If

        ' A missing PST receivable contact blocks the save even if every GST check above has
        ' passed.
        If Me.GetPSTReceivableContact Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PSTReceivableContactID, "PSTReceivableContactID", "", "")
            Return False
        End If

        'insure valid length of pstpayablecontactid

        'insure not NULL pstpayablecontactid

        'insure pstpayablecontactid exists

        If Len(mstrPSTPayableContactID) <> 0 And Len(mstrPSTPayableContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PSTPayableContactID, "PSTPayableContactID", "", "")
            Return False
        End If

        If mstrPSTPayableContactID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.PSTPayableContactID, "PSTPayableContactID", "", "")
            Return False
        End If

        If Me.GetPSTPayableContact Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PSTPayableContactID, "PSTPayableContactID", "", "")
            Return False
        End If

        'insure valid length of poscashcontactid

        'insure not NULL poscashcontactid

        'insure poscashcontactid exists

        If Len(mstrPOSCashContactID) <> 0 And Len(mstrPOSCashContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.POSCashContactID, "POSCashContactID", "", "")
            Return False
        End If

        If mstrPOSCashContactID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.POSCashContactID, "POSCashContactID", "", "")
            Return False
        End If

        ' The POS cash contact is required just like the tax contacts, so this check runs whether
        ' or not ShowPOS is set.
        If Me.GetPOSCashContact Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.POSCashContactID, "POSCashContactID", "", "")
            Return False
        End If

        'insure valid length of posbankaccountid

        'insure not NULL posbankaccountid

        'insure posbankaccountid exists

        'insure posbankaccountid is postable chartered account

        If Len(mstrPOSBankAccountID) <> 0 And Len(mstrPOSBankAccountID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.POSBankAccountID, "POSBankAccountID", "", "")
            Return False
        End If

        If mstrPOSBankAccountID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.POSBankAccountID, "POSBankAccountID", "", "")
            Return False
        End If

        ' As with the chequing account, the fetched account is kept so the type and postable
        ' checks below can reuse it.
        Dim objPOSBankAccount As clsGXAccounts = Me.GetPOSBankAccount
        If objPOSBankAccount Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.POSBankAccountID, "POSBankAccountID", "", "")
            Return False
        End If

        ' The same "BR" membership test as the chequing account, so only the type codes "B", "R"
        ' or "BR" pass.
        If InStr("BR", objPOSBankAccount.TypeCode) = 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.POSBankAccountID, "POSBankAccountID", "", "")
            Return False
        End If

        If objPOSBankAccount.IsPostable = False Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.POSBankAccountID, "POSBankAccountID", "", "")
            Return False
        End If


        'insure InvoiceCopiesToPrint is within min/max range

        If mintInvoiceCopiesToPrint < mcintInvoiceCopiesToPrintMinValue Or mintInvoiceCopiesToPrint > mcintInvoiceCopiesToPrintMaxValue Then
            ' Copies outside 0..99999999 fail here. For example, -1 fails, while 0 is accepted.
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.InvoiceCopiesToPrint, "InvoiceCopiesToPrint", mcintInvoiceCopiesToPrintMinValue.ToString, mcintInvoiceCopiesToPrintMaxValue.ToString)
            Return False
        End If

        'insure NextInvoiceNumber is within min/max range

        If mintNextInvoiceNumber < mcintNextInvoiceNumberMinValue Or mintNextInvoiceNumber > mcintNextInvoiceNumberMaxValue Then
            ' NextInvoiceNumber must stay within 0..99999999. A negative number such as -5 fails
            ' with its bounds included in the error.
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.NextInvoiceNumber, "NextInvoiceNumber", mcintNextInvoiceNumberMinValue.ToString, mcintNextInvoiceNumberMaxValue.ToString)
            Return False
        End If

        'insure InvoicePrinterName is valid length
        If Len(mstrInvoicePrinterName) > mcintInvoicePrinterNameMaxLength Then
            ' A trimmed printer name longer than 500 characters fails here.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.InvoicePrinterName, "InvoicePrinterName", "", "")
            Return False
        End If

        If Len(mstrInvoicePrinterName) < mcintInvoicePrinterNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.InvoicePrinterName, "InvoicePrinterName", "", "")
            Return False
        End If

        'insure StatementCopiesToPrint is within min/max range

        If mintStatementCopiesToPrint < mcintStatementCopiesToPrintMinValue Or mintStatementCopiesToPrint > mcintStatementCopiesToPrintMaxValue Then
            ' StatementCopiesToPrint uses the same 0..99999999 bounds as the invoice copies.
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.StatementCopiesToPrint, "StatementCopiesToPrint", mcintStatementCopiesToPrintMinValue.ToString, mcintStatementCopiesToPrintMaxValue.ToString)
            Return False
        End If

        'insure StatementPrinterName is valid length
        If Len(mstrStatementPrinterName) > mcintStatementPrinterNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.StatementPrinterName, "StatementPrinterName", "", "")
            Return False
        End If

        If Len(mstrStatementPrinterName) < mcintStatementPrinterNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.StatementPrinterName, "StatementPrinterName", "", "")
            Return False
        End If

        'insure statement format exists
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.StatementFormat, mstrStatementFormat) Then
            ' The trimmed statement format must be one of the codes in the mgrGXStatic
            ' StatementFormat list.
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.StatementFormat, "StatementFormat", "", "")
            Return False
        End If

        'insure StatementMessage is valid length
        If Len(mstrStatementMessage) > mcintStatementMessageMaxLength Then
            ' A statement message of 241 characters or more fails here.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.StatementMessage, "StatementMessage", "", "")
            Return False
        End If

        If Len(mstrStatementMessage) < mcintStatementMessageMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.StatementMessage, "StatementMessage", "", "")
            Return False
        End If

        'insure ChequePrinterName is valid length
        If Len(mstrChequePrinterName) > mcintChequePrinterNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ChequePrinterName, "ChequePrinterName", "", "")
            Return False
        End If

        If Len(mstrChequePrinterName) < mcintChequePrinterNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ChequePrinterName, "ChequePrinterName", "", "")
            Return False
        End If

        'insure valid length of chequetemplateid
        If Len(mstrChequeTemplateID) <> 0 And Len(mstrChequeTemplateID) <> 36 Then
            ' ChequeTemplateID gets the same length rule as the required keys. Because the key is
            ' optional, an empty value passes this check.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ChequeTemplateID, "ChequeTemplateID", "", "")
            Return False
        End If

        'insure chequetemplateid is valid if not NULL
        If mstrChequeTemplateID <> String.Empty Then
            ' The lookup runs only for a non-empty key. An empty key means no template and skips
            ' the existence check.
            If Me.GetChequeTemplate Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.ChequeTemplateID, "ChequeTemplateID", "", "")
                Return False
            End If
        End If

        'insure ImagesFolder is valid length
        If Len(mstrImagesFolder) > mcintImagesFolderMaxLength Then
            ' Paths longer than 1000 characters fail here. An empty folder passes.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ImagesFolder, "ImagesFolder", "", "")
            Return False
        End If

        If Len(mstrImagesFolder) < mcintImagesFolderMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ImagesFolder, "ImagesFolder", "", "")
            Return False
        End If

        'insure AppUserID is valid length
        If Len(mstrAppUserID) > mcintAppUserIDMaxLength Then
            ' A 65-character AppUserID fails here.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.AppUserID, "AppUserID", "", "")
            Return False
        End If

        If Len(mstrAppUserID) < mcintAppUserIDMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.AppUserID, "AppUserID", "", "")
            Return False
        End If

        'insure AppPassword is valid length
        If Len(mstrAppPassword) > mcintAppPasswordMaxLength Then
            ' AppPassword allows up to 100 characters, unlike Password's limit of 8.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.AppPassword, "AppPassword", "", "")
            Return False
        End If

        If Len(mstrAppPassword) < mcintAppPasswordMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.AppPassword, "AppPassword", "", "")
            Return False
        End If

        'insure FMV is valid
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.FairMarketValueView, mintFairMarketValueView) Then
            ' An integer view code missing from the FairMarketValueView list is rejected.
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.FairMarketValueView, "FairMarketValueView", "", "")
            Return False
        End If

        'insure invoicetemplate exists
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.InvoiceTemplate, mintInvoiceTemplate) Then
            ' The invoice template code must exist in the mgrGXStatic InvoiceTemplate list.
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.InvoiceTemplate, "InvoiceTemplate", "", "")
            Return False
        End If


        'insure invoicedateformat exists
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.InvoiceDateFormat, mstrInvoiceDateFormat) Then
            ' The invoice date format is a string code checked against its own mgrGXStatic list.
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.InvoiceDateFormat, "InvoiceDateFormat", "", "")
            Return False
        End If

        'insure InvoiceFont is valid length
        If Len(mstrInvoiceFont) > mcintInvoiceFontMaxLength Then
            ' A font name longer than 50 characters fails here.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.InvoiceFont, "InvoiceFont", "", "")
            Return False
        End If

        If Len(mstrInvoiceFont) < mcintInvoiceFontMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.InvoiceFont, "InvoiceFont", "", "")
            Return False
        End If


        ' The greeting and both terms lines each allow up to 100 characters after trimming, so a
        ' 101-character greeting fails here.
        If Len(mstrInvoiceGreeting) > mcintInvoiceGreetingMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.InvoiceGreeting, "InvoiceGreeting", "", "")
            Return False
        End If

        If Len(mstrInvoiceGreeting) < mcintInvoiceGreetingMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.InvoiceGreeting, "InvoiceGreeting", "", "")
            Return False
        End If

        If Len(mstrInvoiceTerms1) > mcintInvoiceTerms1MaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.InvoiceTerms1, "InvoiceTerms1", "", "")
            Return False
        End If

        If Len(mstrInvoiceTerms1) < mcintInvoiceTerms1MinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.InvoiceTerms1, "InvoiceTerms1", "", "")
            Return False
        End If

        If Len(mstrInvoiceTerms2) > mcintInvoiceTerms2MaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.InvoiceTerms2, "InvoiceTerms2", "", "")
            Return False
        End If

        If Len(mstrInvoiceTerms2) < mcintInvoiceTerms2MinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.InvoiceTerms2, "InvoiceTerms2", "", "")
            Return False
        End If


        ' Reached only when every check above has passed, and this method sets no error on this
        ' path. Fields such as InvoiceColour, the Show flags and the logos are never examined.
        Return True
    End Function


    ''' <summary>
    ''' Confirms through prvGXPreferences.Exists that a record with the current PreferenceID is
    ''' still stored. Unlike the insert and update checks, the SetError call here passes no
    ''' menmFields identifier.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        'insure record exists
        If prvGXPreferences.Exists(mstrPreferenceID) = False Then
            ' Reached when no stored record matches this PreferenceID, including when the key is
            ' empty and nothing is found for it.
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns Nothing for an empty key without calling prvGXAccounts. Otherwise it returns
    ''' whatever GetByKey yields, and validation treats a Nothing result as a missing record.
    ''' </summary>
    Public Function GetChequingAccount() As clsGXAccounts
        If mstrChequingAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrChequingAccountID)
        End If
    End Function

    ''' <summary>
    ''' Follows the same rule with contacts: an empty key returns Nothing, and any other key goes to
    ''' prvGXContacts.GetByKey.
    ''' </summary>
    Public Function GetGSTReceivableContact() As clsGXContacts
        If mstrGSTReceivableContactID = String.Empty Then
            Return Nothing
        Else
            Return prvGXContacts.GetByKey(mstrGSTReceivableContactID)
        End If
    End Function

    Public Function GetGSTPayableContact() As clsGXContacts
        If mstrGSTPayableContactID = String.Empty Then
            Return Nothing
        Else
            Return prvGXContacts.GetByKey(mstrGSTPayableContactID)
        End If
    End Function

    Public Function GetPSTReceivableContact() As clsGXContacts
        If mstrPSTReceivableContactID = String.Empty Then
            Return Nothing
        Else
            Return prvGXContacts.GetByKey(mstrPSTReceivableContactID)
        End If
    End Function

    ''' <summary>
    ''' IsValidForInsertUpdateGen calls this only after the key has passed its length and non-empty
    ''' checks.
    ''' </summary>
    Public Function GetPSTPayableContact() As clsGXContacts
        If mstrPSTPayableContactID = String.Empty Then
            Return Nothing
        Else
            Return prvGXContacts.GetByKey(mstrPSTPayableContactID)
        End If
    End Function

    Public Function GetPOSCashContact() As clsGXContacts
        If mstrPOSCashContactID = String.Empty Then
            Return Nothing
        Else
            Return prvGXContacts.GetByKey(mstrPOSCashContactID)
        End If
    End Function

    ''' <summary>
    ''' Returns the POS bank account, or Nothing for an empty key. The account is resolved through
    ''' prvGXAccounts, like the chequing account.
    ''' </summary>
    Public Function GetPOSBankAccount() As clsGXAccounts
        If mstrPOSBankAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrPOSBankAccountID)
        End If
    End Function

    ''' <summary>
    ''' An empty key returns Nothing, which for this optional template simply means no template is
    ''' chosen.
    ''' </summary>
    Public Function GetChequeTemplate() As clsGXChequeTemplates
        If mstrChequeTemplateID = String.Empty Then
            Return Nothing
        Else
            Return prvGXChequeTemplates.GetByKey(mstrChequeTemplateID)
        End If
    End Function


    ''' <summary>
    ''' Returns PreferenceID, not RowID, as this object's list key.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrPreferenceID
    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. The strings are immutable and copy safely, but the
    ''' three byte arrays are shared between the original and the clone.
    ''' </summary>
    Public Function Clone() As clsGXPreferences
        Return DirectCast(Me.MemberwiseClone, clsGXPreferences)
    End Function

    ''' <summary>
    ''' Copies each argument straight into its field without using the property setters. Strings are
    ''' therefore not trimmed, and a Nothing argument replaces the String.Empty default set just
    ''' above. RowID and PreferenceID are not parameters and stay empty.
    ''' </summary>
    Public Sub New(ByVal strPassword As String, ByVal blnSubtractTaxesFromTotal As Boolean, ByVal blnShowPrintDateOnReports As Boolean, ByVal blnShowNextTransactionNumber As Boolean, ByVal intBackupReminderDays As Integer, ByVal blnShowReversed As Boolean, ByVal blnShowDocumentNumberUsedWarning As Boolean, ByVal intDefaultDate As Integer, ByVal strAgriStabilityProvince As String, ByVal blnShowStartupScreen As Boolean, ByVal blnShowPSA As Boolean, ByVal blnShowDetailedInventory As Boolean, ByVal blnShowTransactionsCommodities As Boolean, ByVal strChequingAccountID As String, ByVal strGSTReceivableContactID As String, ByVal strGSTPayableContactID As String, ByVal strPSTReceivableContactID As String, ByVal strPSTPayableContactID As String, ByVal strPOSCashContactID As String, ByVal strPOSBankAccountID As String, ByVal blnShowCashFlowInventoryRows As Boolean, ByVal blnShowCashFlowLastYearColumn As Boolean, ByVal intInvoiceCopiesToPrint As Integer, ByVal intNextInvoiceNumber As Integer, ByVal strInvoicePrinterName As String, ByVal intStatementCopiesToPrint As Integer, ByVal strStatementPrinterName As String, ByVal strStatementFormat As String, ByVal blnPrintCompanyNameOnStatement As Boolean, ByVal strStatementMessage As String, ByVal strChequePrinterName As String, ByVal strChequeTemplateID As String, ByVal blnChequePrintImmediately As Boolean, ByVal strImagesFolder As String, ByVal strAppUserID As String, ByVal strAppPassword As String, ByVal intFairMarketValueView As Integer, ByVal blnShowCapitalAssets As Boolean, ByVal blnShowPOS As Boolean, ByVal blnShowEnterprises As Boolean, ByVal blnShowBenchmarking As Boolean, ByVal blnShowBudget As Boolean, ByVal blnShowCashflow As Boolean, ByVal blnShowAssetDepreciation As Boolean, ByVal blnShowOptMandInventory As Boolean, ByVal blnShowFMV As Boolean, ByVal blnShowBankRec As Boolean, ByVal blnShowLoanCalculator As Boolean, ByVal blnShowDataImport As Boolean, ByVal blnShowDataExport As Boolean, ByVal blnShowStatements As Boolean, ByVal blnShowCheques As Boolean, ByVal bytReportLogoLeft() As Byte, ByVal bytReportLogoRight() As Byte, ByVal strReportFooter As String, ByVal intInvoiceTemplate As Integer, ByVal strInvoiceDateFormat As String, ByVal blnInvoiceShowUnitPrice As Boolean, ByVal strInvoiceFont As String, ByVal intInvoiceColour As Integer, ByVal bytInvoiceLogo() As Byte, ByVal strInvoiceGreeting As String, ByVal strInvoiceTerms1 As String, ByVal strInvoiceTerms2 As String, ByVal blnShowPayroll As Boolean, ByVal blnShowContactsLastNameFirst As Boolean)
        ' The defaults are assigned first so that fields no parameter covers, namely RowID and
        ' PreferenceID, start as String.Empty rather than Nothing.
        mstrRowID = String.Empty
        mstrPreferenceID = String.Empty
        mstrPassword = String.Empty
        mstrChequingAccountID = String.Empty
        mstrGSTReceivableContactID = String.Empty
        mstrGSTPayableContactID = String.Empty
        mstrPSTReceivableContactID = String.Empty
        mstrPSTPayableContactID = String.Empty
        mstrPOSCashContactID = String.Empty
        mstrPOSBankAccountID = String.Empty
        mstrInvoicePrinterName = String.Empty
        mstrStatementPrinterName = String.Empty
        mstrStatementMessage = String.Empty
        mstrChequePrinterName = String.Empty
        mstrChequeTemplateID = String.Empty
        mstrImagesFolder = String.Empty
        mstrAppUserID = String.Empty
        mstrAppPassword = String.Empty
        mstrReportFooter = String.Empty
        mstrInvoiceFont = String.Empty
        mstrInvoiceGreeting = String.Empty
        mstrInvoiceTerms1 = String.Empty
        mstrInvoiceTerms2 = String.Empty


        ' The assignments follow the parameter order. A password argument of " x " keeps its
        ' spaces until it is set again through the Password property.
        mstrPassword = strPassword
        mblnSubtractTaxesFromTotal = blnSubtractTaxesFromTotal
        mblnShowPrintDateOnReports = blnShowPrintDateOnReports
        mblnShowNextTransactionNumber = blnShowNextTransactionNumber
        mintBackupReminderDays = intBackupReminderDays
        mblnShowReversed = blnShowReversed
        mblnShowDocumentNumberUsedWarning = blnShowDocumentNumberUsedWarning
        mintDefaultDate = intDefaultDate
        mstrAgriStabilityProvince = strAgriStabilityProvince
        mblnShowStartupScreen = blnShowStartupScreen
        mblnShowPSA = blnShowPSA
        mblnShowDetailedInventory = blnShowDetailedInventory
        mblnShowTransactionsCommodities = blnShowTransactionsCommodities
        mstrChequingAccountID = strChequingAccountID
        mstrGSTReceivableContactID = strGSTReceivableContactID
        mstrGSTPayableContactID = strGSTPayableContactID
        mstrPSTReceivableContactID = strPSTReceivableContactID
        mstrPSTPayableContactID = strPSTPayableContactID
        mstrPOSCashContactID = strPOSCashContactID
        mstrPOSBankAccountID = strPOSBankAccountID
        mblnShowCashFlowInventoryRows = blnShowCashFlowInventoryRows
        mblnShowCashFlowLastYearColumn = blnShowCashFlowLastYearColumn
        mintInvoiceCopiesToPrint = intInvoiceCopiesToPrint
        mintNextInvoiceNumber = intNextInvoiceNumber
        mstrInvoicePrinterName = strInvoicePrinterName
        mintStatementCopiesToPrint = intStatementCopiesToPrint
        mstrStatementPrinterName = strStatementPrinterName
        mstrStatementFormat = strStatementFormat
        mblnPrintCompanyNameOnStatement = blnPrintCompanyNameOnStatement
        mstrStatementMessage = strStatementMessage
        mstrChequePrinterName = strChequePrinterName
        mstrChequeTemplateID = strChequeTemplateID
        mblnChequePrintImmediately = blnChequePrintImmediately
        mstrImagesFolder = strImagesFolder
        mstrAppUserID = strAppUserID
        mstrAppPassword = strAppPassword
        mintFairMarketValueView = intFairMarketValueView
        mblnShowCapitalAssets = blnShowCapitalAssets
        mblnShowPOS = blnShowPOS
        mblnShowEnterprises = blnShowEnterprises
        mblnShowBenchmarking = blnShowBenchmarking
        mblnShowBudget = blnShowBudget
        mblnShowCashflow = blnShowCashflow
        mblnShowAssetDepreciation = blnShowAssetDepreciation
        mblnShowOptMandInventory = blnShowOptMandInventory
        mblnShowFMV = blnShowFMV
        mblnShowBankRec = blnShowBankRec
        mblnShowLoanCalculator = blnShowLoanCalculator
        mblnShowDataImport = blnShowDataImport
        mblnShowDataExport = blnShowDataExport
        mblnShowStatements = blnShowStatements
        mblnShowCheques = blnShowCheques
        mbytReportLogoLeft = bytReportLogoLeft
        mbytReportLogoRight = bytReportLogoRight
        mstrReportFooter = strReportFooter
        mintInvoiceTemplate = intInvoiceTemplate
        mstrInvoiceDateFormat = strInvoiceDateFormat
        mblnInvoiceShowUnitPrice = blnInvoiceShowUnitPrice
        mstrInvoiceFont = strInvoiceFont
        mintInvoiceColour = intInvoiceColour
        mbytInvoiceLogo = bytInvoiceLogo
        mstrInvoiceGreeting = strInvoiceGreeting
        mstrInvoiceTerms1 = strInvoiceTerms1
        mstrInvoiceTerms2 = strInvoiceTerms2
        mblnShowPayroll = blnShowPayroll
        mblnShowContactsLastNameFirst = blnShowContactsLastNameFirst

    End Sub

    ''' <summary>
    ''' Leaves every Boolean False, every Integer 0 and every byte array Nothing. With these
    ''' defaults BackupReminderDays is 0, below the minimum of 1, so validation fails until it is
    ''' set. String fields not listed here, such as StatementFormat, stay Nothing.
    ''' </summary>
    Public Sub New()
        mstrRowID = String.Empty
        mstrPreferenceID = String.Empty
        mstrPassword = String.Empty
        mstrChequingAccountID = String.Empty
        mstrGSTReceivableContactID = String.Empty
        mstrGSTPayableContactID = String.Empty
        mstrPSTReceivableContactID = String.Empty
        mstrPSTPayableContactID = String.Empty
        mstrPOSCashContactID = String.Empty
        mstrPOSBankAccountID = String.Empty
        mstrInvoicePrinterName = String.Empty
        mstrStatementPrinterName = String.Empty
        mstrStatementMessage = String.Empty
        mstrChequePrinterName = String.Empty
        mstrChequeTemplateID = String.Empty
        mstrImagesFolder = String.Empty
        mstrAppUserID = String.Empty
        mstrAppPassword = String.Empty
        mstrReportFooter = String.Empty
        mstrInvoiceFont = String.Empty
        mstrInvoiceGreeting = String.Empty
        mstrInvoiceTerms1 = String.Empty
        mstrInvoiceTerms2 = String.Empty
    End Sub
    ''' <summary>
    ''' Runs the field checks first and UserCheck only if they pass. When a field check fails, the
    ''' error it recorded in glbError is the one left for the caller.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Me.IsValidForInsertUpdateGen = False Then Return False

        If Me.UserCheck() = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Applies exactly the insert rules, including the RowID and PreferenceID length checks, so
    ''' insert and update validity never differ.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        Return Me.IsValidForInsert

    End Function

    ''' <summary>
    ''' Deletion depends only on the stored record still existing. The field values other than
    ''' PreferenceID play no part.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If Me.IsValidForDeleteGen = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Returns True unconditionally, so insert and update validity rests entirely on
    ''' IsValidForInsertUpdateGen.
    ''' </summary>
    Private Function UserCheck() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Hands the stored cheque printer name, which may be empty, to utlLocal.GetPrinterOrDefault
    ''' and returns that result unchanged.
    ''' </summary>
    Public Function GetChequePrinterOrDefault() As String
        Return utlLocal.GetPrinterOrDefault(Me.ChequePrinterName)
    End Function

    Public Function GetInvoicePrinterOrDefault() As String
        Return utlLocal.GetPrinterOrDefault(Me.InvoicePrinterName)
    End Function

    ''' <summary>
    ''' Joins the two terms lines into one text. With Terms1 "Net 30" and Terms2 empty the result is
    ''' "Net 30". With both set, the result is Terms1, then a CR LF, then Terms2. With both empty,
    ''' the result is String.Empty.
    ''' </summary>
    Public Function GetInvoiceTerms() As String
        Dim strInvoiceTerms As String = String.Empty
        ' Trim skips terms made only of spaces. Such terms can remain when the value came through
        ' the constructor rather than the trimming setter.
        If Trim(Me.InvoiceTerms1) <> String.Empty Then
            strInvoiceTerms = Me.InvoiceTerms1
        End If
        If Trim(Me.InvoiceTerms2) <> String.Empty Then
            ' The CR LF separator is added only when Terms1 contributed text, so a Terms2 on its
            ' own gets no leading line break.
            If strInvoiceTerms.Length > 0 Then strInvoiceTerms += vbCrLf
            strInvoiceTerms += Me.InvoiceTerms2
        End If
        Return strInvoiceTerms
    End Function

    ''' <summary>
    ''' Does the same for the statement printer: the stored name goes to
    ''' utlLocal.GetPrinterOrDefault, which may return a default in its place.
    ''' </summary>
    Public Function GetStatementPrinterOfDefault() As String
        Return utlLocal.GetPrinterOrDefault(Me.StatementPrinterName)
    End Function

    ''' <summary>
    ''' True only when mgrGXActivation reports payroll as Activated and ShowPayroll is set. For
    ''' example, Activated with ShowPayroll False gives False, as does ShowPayroll True under any
    ''' other activation mode.
    ''' </summary>
    Public Function IsPayrollOn() As Boolean
        Return mgrGXActivation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated And Me.ShowPayroll
    End Function

End Class
