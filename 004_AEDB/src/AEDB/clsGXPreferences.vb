' Holds one preferences record in memory and decides whether it may be inserted, updated or
' deleted. Property setters normalize incoming strings, and validation checks the fields in
' declaration order, stopping at the first failure and reporting it through glbError together with
' a menmFields value naming that field. Accounts, contacts and templates are stored only as ID
' strings and resolved on demand through the prv lookup objects; validation calls those same
' getters to confirm each referenced record exists. Callers fill the properties, or use the full
' constructor, then call IsValidForInsert, IsValidForUpdate or IsValidForDelete before the record
' is written or removed.
Namespace AEDB
Friend Class clsGXPreferences
	''' <summary>
	''' String fields that go through the property setters never hold Nothing: a null value becomes
	''' String.Empty and any other value is trimmed first, so later length and emptiness checks see
	''' the trimmed text.
	''' </summary>
	Protected mstrRowID As String
	Protected mstrPreferenceID As String
	Protected mstrPassword As String
	Protected mblnSubtractTaxesFromTotal As Boolean
	Protected mblnShowPrintDateOnReports As Boolean
	Protected mblnShowDrillDowns As Boolean
	Protected mblnShowNextTransactionNumber As Boolean
	''' <summary>
	''' Stored exactly as set; the 1 to 100 range is only enforced when IsValidForInsertUpdateGen
	''' runs, so an out-of-range value can sit here until then.
	''' </summary>
	Protected mintBackupReminderDays As Integer
	Protected mblnShowReversed As Boolean
	Protected mblnShowDocumentNumberUsedWarning As Boolean
	''' <summary>
	''' Integer code that validation looks up in the DefaultDate static list through
	''' mgrGXStatic.StExists; an unlisted value blocks insert and update.
	''' </summary>
	Protected mintDefaultDate As Integer
	Protected mstrAgriStabilityProvince As String
	Protected mblnShowStartupScreen As Boolean
	Protected mblnShowPSA As Boolean
	Protected mblnShowCCA As Boolean
	Protected mblnShowPayroll As Boolean
	Protected mblnShowDetailedInventory As Boolean
	Protected mblnShowTransactionsCommodities As Boolean
	''' <summary>
	''' Reference IDs for accounts and contacts. Empty means no reference; a non-empty value must be
	''' exactly 36 characters and must resolve through its getter before the record validates.
	''' </summary>
	Protected mstrChequingAccountID As String
	Protected mstrGSTReceivableContactID As String
	Protected mstrGSTPayableContactID As String
	Protected mstrPSTReceivableContactID As String
	Protected mstrPSTPayableContactID As String
	Protected mstrPOSCashContactID As String
	Protected mstrPOSBankAccountID As String
	Protected mblnShowCashFlowInventoryRows As Boolean
	Protected mblnShowCashFlowLastYearColumn As Boolean
	Protected mblnUseComputerInvoices As Boolean
	Protected mintInvoiceCopiesToPrint As Integer
	''' <summary>
	''' Kept within 0 to 99999999 by validation only; nothing here increments it.
	''' </summary>
	Protected mintNextInvoiceNumber As Integer
	Protected mstrInvoicePrinterName As String
	Protected mstrInvoiceTemplateID As String
	Protected mblnUseComputerStatements As Boolean
	Protected mintStatementCopiesToPrint As Integer
	Protected mstrStatementPrinterName As String
	Protected mstrStatementFormat As String
	Protected mblnPrintCompanyNameOnStatement As Boolean
	Protected mstrStatementMessage As String
	Protected mblnUseComputerCheques As Boolean
	Protected mstrChequePrinterName As String
	Protected mstrChequeTemplateID As String
	Protected mblnChequePrintImmediately As Boolean
	''' <summary>
	''' Field identifiers passed to glbError.SetError so a caller can tell which field failed. The
	''' values run consecutively from 561 to 602, one per field in declaration order.
	''' </summary>
	Friend Enum menmFields As Integer
		RowID = 561
		PreferenceID = 562
		Password = 563
		SubtractTaxesFromTotal = 564
		ShowPrintDateOnReports = 565
		ShowDrillDowns = 566
		ShowNextTransactionNumber = 567
		BackupReminderDays = 568
		ShowReversed = 569
		ShowDocumentNumberUsedWarning = 570
		DefaultDate = 571
		AgriStabilityProvince = 572
		ShowStartupScreen = 573
		ShowPSA = 574
		ShowCCA = 575
		ShowPayroll = 576
		ShowDetailedInventory = 577
		ShowTransactionsCommodities = 578
		ChequingAccountID = 579
		GSTReceivableContactID = 580
		GSTPayableContactID = 581
		PSTReceivableContactID = 582
		PSTPayableContactID = 583
		POSCashContactID = 584
		POSBankAccountID = 585
		ShowCashFlowInventoryRows = 586
		ShowCashFlowLastYearColumn = 587
		UseComputerInvoices = 588
		InvoiceCopiesToPrint = 589
		NextInvoiceNumber = 590
		InvoicePrinterName = 591
		InvoiceTemplateID = 592
		UseComputerStatements = 593
		StatementCopiesToPrint = 594
		StatementPrinterName = 595
		StatementFormat = 596
		PrintCompanyNameOnStatement = 597
		StatementMessage = 598
		UseComputerCheques = 599
		ChequePrinterName = 600
		ChequeTemplateID = 601
		ChequePrintImmediately = 602
	End Enum
	''' <summary>
	''' Bounds for text lengths and numeric ranges; the Min and Max values of the ranged fields are
	''' handed to glbError as message parameters. Several checks in IsValidForInsertUpdateGen
	''' compare against the same numbers written as literals, so changing a constant here does not
	''' change those checks by itself.
	''' </summary>
	Friend Const mcintPasswordMinLength As Integer = 0
	Friend Const mcintPasswordMaxLength As Integer = 8
	Friend Const mcintBackupReminderDaysMinValue As Integer = 1
	Friend Const mcintBackupReminderDaysMaxValue As Integer = 100
	Friend Const mcintInvoiceCopiesToPrintMinValue As Integer = 0
	Friend Const mcintInvoiceCopiesToPrintMaxValue As Integer = 99999999
	Friend Const mcintNextInvoiceNumberMinValue As Integer = 0
	Friend Const mcintNextInvoiceNumberMaxValue As Integer = 99999999
	Friend Const mcintInvoicePrinterNameMinLength As Integer = 0
	Friend Const mcintInvoicePrinterNameMaxLength As Integer = 500
	Friend Const mcintStatementCopiesToPrintMinValue As Integer = 0
	Friend Const mcintStatementCopiesToPrintMaxValue As Integer = 99999999
	Friend Const mcintStatementPrinterNameMinLength As Integer = 0
	Friend Const mcintStatementPrinterNameMaxLength As Integer = 500
	Friend Const mcintStatementMessageMinLength As Integer = 0
	Friend Const mcintStatementMessageMaxLength As Integer = 240
	Friend Const mcintChequePrinterNameMinLength As Integer = 0
	Friend Const mcintChequePrinterNameMaxLength As Integer = 500
	
	''' <summary>
	''' Every String property in this class follows the same setter pattern: Nothing is stored as
	''' String.Empty and anything else is trimmed, so " abc " is stored as "abc" and a blank string
	''' of spaces becomes empty.
	''' </summary>
	Public Property RowID As String
		Get
			RowID = mstrRowID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim()
			End If
		End Set
	End Property
	Public Property PreferenceID As String
		Get
			PreferenceID = mstrPreferenceID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrPreferenceID = String.Empty
			Else
				mstrPreferenceID = Value.Trim()
			End If
		End Set
	End Property
	''' <summary>
	''' Trimmed before storage, so the 8-character limit in validation applies to the text without
	''' surrounding spaces; for example "  secret12  " is stored as "secret12" and passes with
	''' exactly 8 characters.
	''' </summary>
	Public Property Password As String
		Get
			Password = mstrPassword
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrPassword = String.Empty
			Else
				mstrPassword = Value.Trim()
			End If
		End Set
	End Property
	Public Property SubtractTaxesFromTotal As Boolean
		Get
			SubtractTaxesFromTotal = mblnSubtractTaxesFromTotal
		End Get
		Set(ByVal Value As Boolean)
			mblnSubtractTaxesFromTotal = Value
		End Set
	End Property
	Public Property ShowPrintDateOnReports As Boolean
		Get
			ShowPrintDateOnReports = mblnShowPrintDateOnReports
		End Get
		Set(ByVal Value As Boolean)
			mblnShowPrintDateOnReports = Value
		End Set
	End Property
	Public Property ShowDrillDowns As Boolean
		Get
			ShowDrillDowns = mblnShowDrillDowns
		End Get
		Set(ByVal Value As Boolean)
			mblnShowDrillDowns = Value
		End Set
	End Property
	Public Property ShowNextTransactionNumber As Boolean
		Get
			ShowNextTransactionNumber = mblnShowNextTransactionNumber
		End Get
		Set(ByVal Value As Boolean)
			mblnShowNextTransactionNumber = Value
		End Set
	End Property
	''' <summary>
	''' No clamping on set; a value of 0 is accepted here but later fails validation, which requires
	''' 1 to 100.
	''' </summary>
	Public Property BackupReminderDays As Integer
		Get
			BackupReminderDays = mintBackupReminderDays
		End Get
		Set(ByVal Value As Integer)
			mintBackupReminderDays = Value
		End Set
	End Property
	Public Property ShowReversed As Boolean
		Get
			ShowReversed = mblnShowReversed
		End Get
		Set(ByVal Value As Boolean)
			mblnShowReversed = Value
		End Set
	End Property
	Public Property ShowDocumentNumberUsedWarning As Boolean
		Get
			ShowDocumentNumberUsedWarning = mblnShowDocumentNumberUsedWarning
		End Get
		Set(ByVal Value As Boolean)
			mblnShowDocumentNumberUsedWarning = Value
		End Set
	End Property
	''' <summary>
	''' The stored integer is checked only against the static DefaultDate list during validation.
	''' </summary>
	Public Property DefaultDate As Integer
		Get
			DefaultDate = mintDefaultDate
		End Get
		Set(ByVal Value As Integer)
			mintDefaultDate = Value
		End Set
	End Property
	Public Property AgriStabilityProvince As String
		Get
			AgriStabilityProvince = mstrAgriStabilityProvince
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrAgriStabilityProvince = String.Empty
			Else
				mstrAgriStabilityProvince = Value.Trim()
			End If
		End Set
	End Property
	Public Property ShowStartupScreen As Boolean
		Get
			ShowStartupScreen = mblnShowStartupScreen
		End Get
		Set(ByVal Value As Boolean)
			mblnShowStartupScreen = Value
		End Set
	End Property
	Public Property ShowPSA As Boolean
		Get
			ShowPSA = mblnShowPSA
		End Get
		Set(ByVal Value As Boolean)
			mblnShowPSA = Value
		End Set
	End Property
	Public Property ShowCCA As Boolean
		Get
			ShowCCA = mblnShowCCA
		End Get
		Set(ByVal Value As Boolean)
			mblnShowCCA = Value
		End Set
	End Property
	Public Property ShowPayroll As Boolean
		Get
			ShowPayroll = mblnShowPayroll
		End Get
		Set(ByVal Value As Boolean)
			mblnShowPayroll = Value
		End Set
	End Property
	Public Property ShowDetailedInventory As Boolean
		Get
			ShowDetailedInventory = mblnShowDetailedInventory
		End Get
		Set(ByVal Value As Boolean)
			mblnShowDetailedInventory = Value
		End Set
	End Property
	Public Property ShowTransactionsCommodities As Boolean
		Get
			ShowTransactionsCommodities = mblnShowTransactionsCommodities
		End Get
		Set(ByVal Value As Boolean)
			mblnShowTransactionsCommodities = Value
		End Set
	End Property
	''' <summary>
	''' Must be non-empty, 36 characters long, and name an existing account whose TypeCode is found
	''' in "BR" and which is postable; the same rules apply to POSBankAccountID.
	''' </summary>
	Public Property ChequingAccountID As String
		Get
			ChequingAccountID = mstrChequingAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequingAccountID = String.Empty
			Else
				mstrChequingAccountID = Value.Trim()
			End If
		End Set
	End Property
	Public Property GSTReceivableContactID As String
		Get
			GSTReceivableContactID = mstrGSTReceivableContactID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrGSTReceivableContactID = String.Empty
			Else
				mstrGSTReceivableContactID = Value.Trim()
			End If
		End Set
	End Property
	Public Property GSTPayableContactID As String
		Get
			GSTPayableContactID = mstrGSTPayableContactID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrGSTPayableContactID = String.Empty
			Else
				mstrGSTPayableContactID = Value.Trim()
			End If
		End Set
	End Property
	Public Property PSTReceivableContactID As String
		Get
			PSTReceivableContactID = mstrPSTReceivableContactID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrPSTReceivableContactID = String.Empty
			Else
				mstrPSTReceivableContactID = Value.Trim()
			End If
		End Set
	End Property
	Public Property PSTPayableContactID As String
		Get
			PSTPayableContactID = mstrPSTPayableContactID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrPSTPayableContactID = String.Empty
			Else
				mstrPSTPayableContactID = Value.Trim()
			End If
		End Set
	End Property
	Public Property POSCashContactID As String
		Get
			POSCashContactID = mstrPOSCashContactID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrPOSCashContactID = String.Empty
			Else
				mstrPOSCashContactID = Value.Trim()
			End If
		End Set
	End Property
	Public Property POSBankAccountID As String
		Get
			POSBankAccountID = mstrPOSBankAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrPOSBankAccountID = String.Empty
			Else
				mstrPOSBankAccountID = Value.Trim()
			End If
		End Set
	End Property
	Public Property ShowCashFlowInventoryRows As Boolean
		Get
			ShowCashFlowInventoryRows = mblnShowCashFlowInventoryRows
		End Get
		Set(ByVal Value As Boolean)
			mblnShowCashFlowInventoryRows = Value
		End Set
	End Property
	Public Property ShowCashFlowLastYearColumn As Boolean
		Get
			ShowCashFlowLastYearColumn = mblnShowCashFlowLastYearColumn
		End Get
		Set(ByVal Value As Boolean)
			mblnShowCashFlowLastYearColumn = Value
		End Set
	End Property
	Public Property UseComputerInvoices As Boolean
		Get
			UseComputerInvoices = mblnUseComputerInvoices
		End Get
		Set(ByVal Value As Boolean)
			mblnUseComputerInvoices = Value
		End Set
	End Property
	Public Property InvoiceCopiesToPrint As Integer
		Get
			InvoiceCopiesToPrint = mintInvoiceCopiesToPrint
		End Get
		Set(ByVal Value As Integer)
			mintInvoiceCopiesToPrint = Value
		End Set
	End Property
	''' <summary>
	''' Validation accepts 0 through 99999999; the setter itself accepts any Integer.
	''' </summary>
	Public Property NextInvoiceNumber As Integer
		Get
			NextInvoiceNumber = mintNextInvoiceNumber
		End Get
		Set(ByVal Value As Integer)
			mintNextInvoiceNumber = Value
		End Set
	End Property
	Public Property InvoicePrinterName As String
		Get
			InvoicePrinterName = mstrInvoicePrinterName
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrInvoicePrinterName = String.Empty
			Else
				mstrInvoicePrinterName = Value.Trim()
			End If
		End Set
	End Property
	''' <summary>
	''' Optional: an empty value skips the template lookup in validation, while a non-empty value
	''' must be 36 characters and resolve through GetInvoiceTemplate.
	''' </summary>
	Public Property InvoiceTemplateID As String
		Get
			InvoiceTemplateID = mstrInvoiceTemplateID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrInvoiceTemplateID = String.Empty
			Else
				mstrInvoiceTemplateID = Value.Trim()
			End If
		End Set
	End Property
	Public Property UseComputerStatements As Boolean
		Get
			UseComputerStatements = mblnUseComputerStatements
		End Get
		Set(ByVal Value As Boolean)
			mblnUseComputerStatements = Value
		End Set
	End Property
	Public Property StatementCopiesToPrint As Integer
		Get
			StatementCopiesToPrint = mintStatementCopiesToPrint
		End Get
		Set(ByVal Value As Integer)
			mintStatementCopiesToPrint = Value
		End Set
	End Property
	Public Property StatementPrinterName As String
		Get
			StatementPrinterName = mstrStatementPrinterName
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrStatementPrinterName = String.Empty
			Else
				mstrStatementPrinterName = Value.Trim()
			End If
		End Set
	End Property
	''' <summary>
	''' Validated against the StatementFormat static list, so the trimmed text must match an entry
	''' there.
	''' </summary>
	Public Property StatementFormat As String
		Get
			StatementFormat = mstrStatementFormat
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrStatementFormat = String.Empty
			Else
				mstrStatementFormat = Value.Trim()
			End If
		End Set
	End Property
	Public Property PrintCompanyNameOnStatement As Boolean
		Get
			PrintCompanyNameOnStatement = mblnPrintCompanyNameOnStatement
		End Get
		Set(ByVal Value As Boolean)
			mblnPrintCompanyNameOnStatement = Value
		End Set
	End Property
	''' <summary>
	''' Limited to mcintStatementMessageMaxLength (240) characters after trimming; an empty message
	''' is allowed.
	''' </summary>
	Public Property StatementMessage As String
		Get
			StatementMessage = mstrStatementMessage
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrStatementMessage = String.Empty
			Else
				mstrStatementMessage = Value.Trim()
			End If
		End Set
	End Property
	Public Property UseComputerCheques As Boolean
		Get
			UseComputerCheques = mblnUseComputerCheques
		End Get
		Set(ByVal Value As Boolean)
			mblnUseComputerCheques = Value
		End Set
	End Property
	Public Property ChequePrinterName As String
		Get
			ChequePrinterName = mstrChequePrinterName
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequePrinterName = String.Empty
			Else
				mstrChequePrinterName = Value.Trim()
			End If
		End Set
	End Property
	Public Property ChequeTemplateID As String
		Get
			ChequeTemplateID = mstrChequeTemplateID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequeTemplateID = String.Empty
			Else
				mstrChequeTemplateID = Value.Trim()
			End If
		End Set
	End Property
	Public Property ChequePrintImmediately As Boolean
		Get
			ChequePrintImmediately = mblnChequePrintImmediately
		End Get
		Set(ByVal Value As Boolean)
			mblnChequePrintImmediately = Value
		End Set
	End Property
	
	''' <summary>
	''' Runs the field rules shared by insert and update, one after another, and returns False at
	''' the first failure after recording a single error in glbError, so a caller learns only about
	''' the earliest bad field. Lookups for referenced records happen only after an ID's format and
	''' presence checks pass, which keeps the reported error specific: wrong length, missing, or not
	''' found.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		' The two account lookups are held in locals so TypeCode and IsPostable can be read from
		' the same fetched object without a second lookup.
		Dim rclsChequingAccount, rclsPOSBankAccount As clsGXAccounts
		' An ID is either empty or exactly 36 characters. For example, a 35-character RowID gives
		' Len 35, which is neither 0 nor 36, so the check fails; an empty RowID gives 0 and
		' passes, and Len of Nothing is also 0.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			glbError.SetError(4754, menmFields.RowID,  "RowID", "", "")
			Return False
		End If
		If Len(mstrPreferenceID) <> 0 And Len(mstrPreferenceID) <> 36 Then
			glbError.SetError(4754, menmFields.PreferenceID,  "PreferenceID", "", "")
			Return False
		End If
		' Only the upper bound can fail here; the following check compares a length against 0 with
		' the same pattern used for the other text fields.
		If Len(mstrPassword) > 8 Then
			glbError.SetError(3014, menmFields.Password,  "Password", "", "")
			Return False
		End If
		If Len(mstrPassword) < 0 Then
			glbError.SetError(4751, menmFields.Password,  "Password", "", "")
			Return False
		End If
		' The lower bound is the literal 1 and the upper bound is the constant 100, while the
		' error reports both constants. Tracing: 0 fails because 0 < 1, 100 passes, and 101 fails
		' because 101 > 100.
		If mintBackupReminderDays < 1 Or mintBackupReminderDays > mcintBackupReminderDaysMaxValue Then
			glbError.SetError(4752, menmFields.BackupReminderDays,  "BackupReminderDays", mcintBackupReminderDaysMinValue.ToString, mcintBackupReminderDaysMaxValue.ToString)
			Return False
		End If
		' mgrGXStatic.StExists is asked whether the integer code appears in the DefaultDate list;
		' the next check does the same for the province text against the Province list.
		If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.DefaultDate, mintDefaultDate) Then
			glbError.SetError(3029, menmFields.DefaultDate,  "DefaultDate", "", "")
			Return False
		End If
		If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrAgriStabilityProvince) Then
			glbError.SetError(3029, menmFields.AgriStabilityProvince,  "AgriStabilityProvince", "", "")
			Return False
		End If
		' The length test comes first because an empty ID passes it; emptiness is then reported
		' separately with its own error code before any lookup is attempted.
		If Len(mstrChequingAccountID) <> 0 And Len(mstrChequingAccountID) <> 36 Then
			glbError.SetError(4754, menmFields.ChequingAccountID,  "ChequingAccountID", "", "")
			Return False
		End If
		' This ID is mandatory, unlike the template IDs further down, which are allowed to be
		' empty.
		If mstrChequingAccountID = String.Empty Then
			glbError.SetError(3033, menmFields.ChequingAccountID,  "ChequingAccountID", "", "")
			Return False
		End If
		' GetChequingAccount returns Nothing for an empty ID, but emptiness has already been
		' rejected above, so Nothing here means the lookup found no account.
		rclsChequingAccount = GetChequingAccount()
		If rclsChequingAccount Is Nothing Then
			glbError.SetError(3018, menmFields.ChequingAccountID,  "ChequingAccountID", "", "")
			Return False
		End If
		' InStr returns the position of TypeCode inside "BR", so "B" gives 1 and "R" gives 2 and
		' both pass, while a code such as "X" gives 0 and is rejected.
		If InStr("BR", rclsChequingAccount.TypeCode) = 0 Then
			glbError.SetError(4765, menmFields.ChequingAccountID,  "ChequingAccountID", "", "")
			Return False
		End If
		' The account must also be postable; an account of the right type that is not postable
		' still fails here.
		If Not rclsChequingAccount.IsPostable Then
			glbError.SetError(4764, menmFields.ChequingAccountID,  "ChequingAccountID", "", "")
			Return False
		End If
		' Each of the five contact references runs the same three steps: length, presence, then
		' existence through its getter. Contacts are only checked for existence, with no type or
		' postability test.
		If Len(mstrGSTReceivableContactID) <> 0 And Len(mstrGSTReceivableContactID) <> 36 Then
			glbError.SetError(4754, menmFields.GSTReceivableContactID,  "GSTReceivableContactID", "", "")
			Return False
		End If
		If mstrGSTReceivableContactID = String.Empty Then
			glbError.SetError(3033, menmFields.GSTReceivableContactID,  "GSTReceivableContactID", "", "")
			Return False
		End If
		If GetGSTReceivableContact() Is Nothing Then
			glbError.SetError(3018, menmFields.GSTReceivableContactID,  "GSTReceivableContactID", "", "")
			Return False
		End If
		If Len(mstrGSTPayableContactID) <> 0 And Len(mstrGSTPayableContactID) <> 36 Then
			glbError.SetError(4754, menmFields.GSTPayableContactID,  "GSTPayableContactID", "", "")
			Return False
		End If
		If mstrGSTPayableContactID = String.Empty Then
			glbError.SetError(3033, menmFields.GSTPayableContactID,  "GSTPayableContactID", "", "")
			Return False
		End If
		If GetGSTPayableContact() Is Nothing Then
			glbError.SetError(3018, menmFields.GSTPayableContactID,  "GSTPayableContactID", "", "")
			Return False
		End If
		If Len(mstrPSTReceivableContactID) <> 0 And Len(mstrPSTReceivableContactID) <> 36 Then
			glbError.SetError(4754, menmFields.PSTReceivableContactID,  "PSTReceivableContactID", "", "")
			Return False
		End If
		If mstrPSTReceivableContactID = String.Empty Then
			glbError.SetError(3033, menmFields.PSTReceivableContactID,  "PSTReceivableContactID", "", "")
			Return False
		End If
		If GetPSTReceivableContact() Is Nothing Then
			glbError.SetError(3018, menmFields.PSTReceivableContactID,  "PSTReceivableContactID", "", "")
			Return False
		End If
		If Len(mstrPSTPayableContactID) <> 0 And Len(mstrPSTPayableContactID) <> 36 Then
			glbError.SetError(4754, menmFields.PSTPayableContactID,  "PSTPayableContactID", "", "")
			Return False
		End If
		If mstrPSTPayableContactID = String.Empty Then
			glbError.SetError(3033, menmFields.PSTPayableContactID,  "PSTPayableContactID", "", "")
			Return False
		End If
		If GetPSTPayableContact() Is Nothing Then
			glbError.SetError(3018, menmFields.PSTPayableContactID,  "PSTPayableContactID", "", "")
			Return False
		End If
		' The POS cash reference is a contact and resolves through prvGXContacts, even though the
		' POS bank reference below resolves through prvGXAccounts.
		If Len(mstrPOSCashContactID) <> 0 And Len(mstrPOSCashContactID) <> 36 Then
			glbError.SetError(4754, menmFields.POSCashContactID,  "POSCashContactID", "", "")
			Return False
		End If
		If mstrPOSCashContactID = String.Empty Then
			glbError.SetError(3033, menmFields.POSCashContactID,  "POSCashContactID", "", "")
			Return False
		End If
		If GetPOSCashContact() Is Nothing Then
			glbError.SetError(3018, menmFields.POSCashContactID,  "POSCashContactID", "", "")
			Return False
		End If
		' Same rules as the chequing account: 36 characters, non-empty, exists, TypeCode within
		' "BR", and postable.
		If Len(mstrPOSBankAccountID) <> 0 And Len(mstrPOSBankAccountID) <> 36 Then
			glbError.SetError(4754, menmFields.POSBankAccountID,  "POSBankAccountID", "", "")
			Return False
		End If
		If mstrPOSBankAccountID = String.Empty Then
			glbError.SetError(3033, menmFields.POSBankAccountID,  "POSBankAccountID", "", "")
			Return False
		End If
		rclsPOSBankAccount = GetPOSBankAccount()
		If rclsPOSBankAccount Is Nothing Then
			glbError.SetError(3018, menmFields.POSBankAccountID,  "POSBankAccountID", "", "")
			Return False
		End If
		If InStr("BR", rclsPOSBankAccount.TypeCode) = 0 Then
			glbError.SetError(4765, menmFields.POSBankAccountID,  "POSBankAccountID", "", "")
			Return False
		End If
		If Not rclsPOSBankAccount.IsPostable Then
			glbError.SetError(4764, menmFields.POSBankAccountID,  "POSBankAccountID", "", "")
			Return False
		End If
		' Zero copies is allowed; the bounds written here match the constants that are sent in the
		' error message.
		If mintInvoiceCopiesToPrint < 0 Or mintInvoiceCopiesToPrint > 99999999 Then
			glbError.SetError(4752, menmFields.InvoiceCopiesToPrint,  "InvoiceCopiesToPrint", mcintInvoiceCopiesToPrintMinValue.ToString, mcintInvoiceCopiesToPrintMaxValue.ToString)
			Return False
		End If
		' The next invoice number may be 0; 100000000 would fail because it exceeds 99999999.
		If mintNextInvoiceNumber < 0 Or mintNextInvoiceNumber > 99999999 Then
			glbError.SetError(4752, menmFields.NextInvoiceNumber,  "NextInvoiceNumber", mcintNextInvoiceNumberMinValue.ToString, mcintNextInvoiceNumberMaxValue.ToString)
			Return False
		End If
		' Printer names may be empty and may be up to 500 characters after trimming.
		If Len(mstrInvoicePrinterName) > 500 Then
			glbError.SetError(3014, menmFields.InvoicePrinterName,  "InvoicePrinterName", "", "")
			Return False
		End If
		If Len(mstrInvoicePrinterName) < 0 Then
			glbError.SetError(4751, menmFields.InvoicePrinterName,  "InvoicePrinterName", "", "")
			Return False
		End If
		If Len(mstrInvoiceTemplateID) <> 0 And Len(mstrInvoiceTemplateID) <> 36 Then
			glbError.SetError(4754, menmFields.InvoiceTemplateID,  "InvoiceTemplateID", "", "")
			Return False
		End If
		' The template lookup runs only when an ID is present, so an empty template ID validates
		' without touching prvGXInvoiceTemplates.
		If mstrInvoiceTemplateID <> String.Empty Then
			If GetInvoiceTemplate() Is Nothing Then
				glbError.SetError(3018, menmFields.InvoiceTemplateID,  "InvoiceTemplateID", "", "")
				Return False
			End If
		End If
		If mintStatementCopiesToPrint < 0 Or mintStatementCopiesToPrint > 99999999 Then
			glbError.SetError(4752, menmFields.StatementCopiesToPrint,  "StatementCopiesToPrint", mcintStatementCopiesToPrintMinValue.ToString, mcintStatementCopiesToPrintMaxValue.ToString)
			Return False
		End If
		If Len(mstrStatementPrinterName) > 500 Then
			glbError.SetError(3014, menmFields.StatementPrinterName,  "StatementPrinterName", "", "")
			Return False
		End If
		If Len(mstrStatementPrinterName) < 0 Then
			glbError.SetError(4751, menmFields.StatementPrinterName,  "StatementPrinterName", "", "")
			Return False
		End If
		' Unlike the province check, this compares text against the StatementFormat list, so a
		' value differing only in spelling fails.
		If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.StatementFormat, mstrStatementFormat) Then
			glbError.SetError(3029, menmFields.StatementFormat,  "StatementFormat", "", "")
			Return False
		End If
		' This limit is read from the class constant instead of a literal, so changing
		' mcintStatementMessageMaxLength changes the rule.
		If Len(mstrStatementMessage) > clsGXPreferences.mcintStatementMessageMaxLength Then
			glbError.SetError(3014, menmFields.StatementMessage,  "StatementMessage", "", "")
			Return False
		End If
		If Len(mstrStatementMessage) < 0 Then
			glbError.SetError(4751, menmFields.StatementMessage,  "StatementMessage", "", "")
			Return False
		End If
		If Len(mstrChequePrinterName) > 500 Then
			glbError.SetError(3014, menmFields.ChequePrinterName,  "ChequePrinterName", "", "")
			Return False
		End If
		If Len(mstrChequePrinterName) < 0 Then
			glbError.SetError(4751, menmFields.ChequePrinterName,  "ChequePrinterName", "", "")
			Return False
		End If
		If Len(mstrChequeTemplateID) <> 0 And Len(mstrChequeTemplateID) <> 36 Then
			glbError.SetError(4754, menmFields.ChequeTemplateID,  "ChequeTemplateID", "", "")
			Return False
		End If
		' Optional like the invoice template: an empty ID passes and a non-empty one must resolve
		' through GetChequeTemplate.
		If mstrChequeTemplateID <> String.Empty Then
			If GetChequeTemplate() Is Nothing Then
				glbError.SetError(3018, menmFields.ChequeTemplateID,  "ChequeTemplateID", "", "")
				Return False
			End If
		End If
		
		' Reaching this line means each check above passed and glbError received nothing from this
		' method.
		Return True
	End Function
	
	''' <summary>
	''' Deletion requires only that a stored preferences record with this PreferenceID exists; RowID
	''' plays no part in the delete check.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
		If Not prvGXPreferences.Exists(mstrPreferenceID) Then
			glbError.SetError(3017, "", "", "")
			Return False
		End If
		
		Return True
	End Function
	
	''' <summary>
	''' Each getter returns Nothing for an empty ID without calling its lookup object; otherwise it
	''' returns whatever GetByKey yields, and validation treats a Nothing result as a missing
	''' record.
	''' </summary>
	Public Function GetChequingAccount() As clsGXAccounts
		If mstrChequingAccountID = String.Empty Then Return Nothing
		Return prvGXAccounts.GetByKey(mstrChequingAccountID)
	End Function
	
	''' <summary>
	''' Both GST getters, and the PST getters below, resolve through the same prvGXContacts lookup
	''' and differ only in which ID field they read.
	''' </summary>
	Public Function GetGSTReceivableContact() As clsGXContacts
		If mstrGSTReceivableContactID = String.Empty Then Return Nothing
		Return prvGXContacts.GetByKey(mstrGSTReceivableContactID)
	End Function
	
	Public Function GetGSTPayableContact() As clsGXContacts
		If mstrGSTPayableContactID = String.Empty Then Return Nothing
		Return prvGXContacts.GetByKey(mstrGSTPayableContactID)
	End Function
	
	Public Function GetPSTReceivableContact() As clsGXContacts
		If mstrPSTReceivableContactID = String.Empty Then Return Nothing
		Return prvGXContacts.GetByKey(mstrPSTReceivableContactID)
	End Function
	
	Public Function GetPSTPayableContact() As clsGXContacts
		If mstrPSTPayableContactID = String.Empty Then Return Nothing
		Return prvGXContacts.GetByKey(mstrPSTPayableContactID)
	End Function
	
	Public Function GetPOSCashContact() As clsGXContacts
		If mstrPOSCashContactID = String.Empty Then Return Nothing
		Return prvGXContacts.GetByKey(mstrPOSCashContactID)
	End Function
	
	''' <summary>
	''' Returns a clsGXAccounts, so IsValidForInsertUpdateGen can inspect the result's TypeCode and
	''' IsPostable.
	''' </summary>
	Public Function GetPOSBankAccount() As clsGXAccounts
		If mstrPOSBankAccountID = String.Empty Then Return Nothing
		Return prvGXAccounts.GetByKey(mstrPOSBankAccountID)
	End Function
	
	''' <summary>
	''' The template getters use their own lookup objects, prvGXInvoiceTemplates here and
	''' prvGXChequeTemplates below.
	''' </summary>
	Public Function GetInvoiceTemplate() As clsGXInvoiceTemplates
		If mstrInvoiceTemplateID = String.Empty Then Return Nothing
		Return prvGXInvoiceTemplates.GetByKey(mstrInvoiceTemplateID)
	End Function
	
	Public Function GetChequeTemplate() As clsGXChequeTemplates
		If mstrChequeTemplateID = String.Empty Then Return Nothing
		Return prvGXChequeTemplates.GetByKey(mstrChequeTemplateID)
	End Function
	
	''' <summary>
	''' PreferenceID serves as the list key, the same key IsValidForDeleteGen uses to check
	''' existence.
	''' </summary>
	Public Function GetListKey() As String
		Return mstrPreferenceID
	End Function
	
	''' <summary>
	''' MemberwiseClone copies every field into a new instance; the fields are strings, booleans and
	''' integers, so changing a property on the copy reassigns only the copy's field.
	''' </summary>
	Public Function Clone() As clsGXPreferences
		Return MemberwiseClone()
	End Function
	
	''' <summary>
	''' Builds a record from every value except RowID and PreferenceID, which stay empty until set
	''' through their properties.
	''' </summary>
	Public Sub New(ByVal strPassword As String, ByVal blnSubtractTaxesFromTotal As Boolean, ByVal blnShowPrintDateOnReports As Boolean, ByVal blnShowDrillDowns As Boolean, ByVal blnShowNextTransactionNumber As Boolean, ByVal intBackupReminderDays As Integer, ByVal blnShowReversed As Boolean, ByVal blnShowDocumentNumberUsedWarning As Boolean, ByVal intDefaultDate As Integer, ByVal strAgriStabilityProvince As String, ByVal blnShowStartupScreen As Boolean, ByVal blnShowPSA As Boolean, ByVal blnShowCCA As Boolean, ByVal blnShowPayroll As Boolean, ByVal blnShowDetailedInventory As Boolean, ByVal blnShowTransactionsCommodities As Boolean, ByVal strChequingAccountID As String, ByVal strGSTReceivableContactID As String, ByVal strGSTPayableContactID As String, ByVal strPSTReceivableContactID As String, ByVal strPSTPayableContactID As String, ByVal strPOSCashContactID As String, ByVal strPOSBankAccountID As String, ByVal blnShowCashFlowInventoryRows As Boolean, ByVal blnShowCashFlowLastYearColumn As Boolean, ByVal blnUseComputerInvoices As Boolean, ByVal intInvoiceCopiesToPrint As Integer, ByVal intNextInvoiceNumber As Integer, ByVal strInvoicePrinterName As String, ByVal strInvoiceTemplateID As String, ByVal blnUseComputerStatements As Boolean, ByVal intStatementCopiesToPrint As Integer, ByVal strStatementPrinterName As String, ByVal strStatementFormat As String, ByVal blnPrintCompanyNameOnStatement As Boolean, ByVal strStatementMessage As String, ByVal blnUseComputerCheques As Boolean, ByVal strChequePrinterName As String, ByVal strChequeTemplateID As String, ByVal blnChequePrintImmediately As Boolean)
		
		' Strings are set empty first, then overwritten below with the arguments.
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
		mstrInvoiceTemplateID = String.Empty
		mstrStatementPrinterName = String.Empty
		mstrStatementMessage = String.Empty
		mstrChequePrinterName = String.Empty
		mstrChequeTemplateID = String.Empty
		
		' Arguments are assigned straight to the fields rather than through the properties, so
		' strings passed here are stored without trimming or Nothing-to-empty conversion.
		mstrPassword = strPassword
		mblnSubtractTaxesFromTotal = blnSubtractTaxesFromTotal
		mblnShowPrintDateOnReports = blnShowPrintDateOnReports
		mblnShowDrillDowns = blnShowDrillDowns
		mblnShowNextTransactionNumber = blnShowNextTransactionNumber
		mintBackupReminderDays = intBackupReminderDays
		mblnShowReversed = blnShowReversed
		mblnShowDocumentNumberUsedWarning = blnShowDocumentNumberUsedWarning
		mintDefaultDate = intDefaultDate
		mstrAgriStabilityProvince = strAgriStabilityProvince
		mblnShowStartupScreen = blnShowStartupScreen
		mblnShowPSA = blnShowPSA
		mblnShowCCA = blnShowCCA
		mblnShowPayroll = blnShowPayroll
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
		mblnUseComputerInvoices = blnUseComputerInvoices
		mintInvoiceCopiesToPrint = intInvoiceCopiesToPrint
		mintNextInvoiceNumber = intNextInvoiceNumber
		mstrInvoicePrinterName = strInvoicePrinterName
		mstrInvoiceTemplateID = strInvoiceTemplateID
		mblnUseComputerStatements = blnUseComputerStatements
		mintStatementCopiesToPrint = intStatementCopiesToPrint
		mstrStatementPrinterName = strStatementPrinterName
		mstrStatementFormat = strStatementFormat
		mblnPrintCompanyNameOnStatement = blnPrintCompanyNameOnStatement
		mstrStatementMessage = strStatementMessage
		mblnUseComputerCheques = blnUseComputerCheques
		mstrChequePrinterName = strChequePrinterName
		mstrChequeTemplateID = strChequeTemplateID
		mblnChequePrintImmediately = blnChequePrintImmediately
	End Sub
	''' <summary>
	''' Leaves booleans False and integers 0, which means BackupReminderDays starts at 0 and fails
	''' validation until it is set to 1 or more.
	''' </summary>
	Public Sub New()
		MyBase.New()
		' Only the string fields listed here start as String.Empty; AgriStabilityProvince and
		' StatementFormat are not in this list.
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
		mstrInvoiceTemplateID = String.Empty
		mstrStatementPrinterName = String.Empty
		mstrStatementMessage = String.Empty
		mstrChequePrinterName = String.Empty
		mstrChequeTemplateID = String.Empty
	End Sub
	
	''' <summary>
	''' Shared field rules run first, then UserCheck; either returning False stops the insert check.
	''' </summary>
	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen Then Return False
		If Not UserCheck Then Return False
		
		Return True
	End Function
	
	
	''' <summary>
	''' Update uses exactly the insert rules, so any new insert rule also applies to updates.
	''' </summary>
	Public Function IsValidForUpdate() As Boolean
		Return IsValidForInsert
	End Function
	
	''' <summary>
	''' Delegates to IsValidForDeleteGen, which only checks that the record already exists.
	''' </summary>
	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen Then Return False
		Return True
	End Function
	
	''' <summary>
	''' Returns True unconditionally, so IsValidForInsert currently depends only on
	''' IsValidForInsertUpdateGen.
	''' </summary>
	Private Function UserCheck() As Boolean
		Return True
		
	End Function
	
End Class
End Namespace
