' Holds one deduction record's values and checks them before insert, update or delete. Property
' setters trim strings, turn Nothing into an empty string and round decimals. IsValidForInsert
' runs the payroll policy checks in Validate first, then the generic length, range, lookup,
' account and uniqueness checks in IsValidForInsertUpdateGen. Checking stops at the first failure,
' which is recorded through glbError. Delete checks need the DeductionID row to exist and no
' employee-deduction or pay-cheque-detail rows to use it.
Option Strict On
Option Explicit On

Namespace AEDB
''' <summary>
''' Each instance is one deduction row; every check reads the current field values, so set all
''' properties before calling an IsValidFor method.
''' </summary>
Friend Class clsGXDeductions
#Region " Fields "
	'If any of the following instance variables are changed then ValidateField may need to be changed for the
	'appropriate field and ValidateKey may need to be changed as well
	Protected mstrRowID As String = String.Empty
	''' <summary>
	''' Key used by GetListKey, the delete-existence check and the usage counts in other tables;
	''' RowID is used only for the uniqueness comparison.
	''' </summary>
	Protected mstrDeductionID As String = String.Empty
	Protected mstrDescription As String = String.Empty
	Protected mstrT4Box As String = String.Empty
	Protected mstrRL1Box As String = String.Empty
	''' <summary>
	''' Unlike the other strings this has no initializer, so it stays Nothing until the property or
	''' the full constructor sets it.
	''' </summary>
	Protected mstrDeductionType As String
	Protected mstrTag As String = String.Empty
	''' <summary>
	''' Kept at most 4 decimal places when set through the property, and must be between 0 and
	''' 99999999.99 to pass generic validation.
	''' </summary>
	Protected mdecMaxAnnualContribution As Decimal
	''' <summary>
	''' Kept at most 3 decimal places when set through the property; a value above 0 makes the
	''' employer share expense account required for remittances.
	''' </summary>
	Protected mdecEmployerShareRate As Decimal
	Protected mstrEmployerShareExpenseAccountID As String = String.Empty
	Protected mstrLiabilityAccountID As String = String.Empty
	Protected mstrExpenseAccountID As String = String.Empty
	Protected mstrIncomeAccountID As String = String.Empty
	Protected mblnIsActive As Boolean
#End Region 'Fields
#Region " Constants "
	''' <summary>
	''' Length limits are compared with Len of the trimmed field; a minimum of 0 makes the field
	''' optional in the generic check.
	''' </summary>
	Friend Const mcintDescriptionMinLength As Integer = 1
	Friend Const mcintDescriptionMaxLength As Integer = 50
	Friend Const mcintT4BoxMinLength As Integer = 0
	Friend Const mcintT4BoxMaxLength As Integer = 2
	Friend Const mcintRL1BoxMinLength As Integer = 0
	Friend Const mcintRL1BoxMaxLength As Integer = 1
	Friend Const mcintTagMinLength As Integer = 0
	''' <summary>
	''' Generic validation allows an empty Tag, but Validate rejects it, so inserts and updates in
	''' effect need 1 to 3 characters.
	''' </summary>
	Friend Const mcintTagMaxLength As Integer = 3
	Friend Const mcdecMaxAnnualContributionMinValue As Decimal = 0D
	Friend Const mcdecMaxAnnualContributionMaxValue As Decimal = 99999999.99D
	Friend Const mcdecEmployerShareRateMinValue As Decimal = 0D
	''' <summary>
	''' The rate stored at 3 decimals can be from 0 to 999.999 inclusive.
	''' </summary>
	Friend Const mcdecEmployerShareRateMaxValue As Decimal = 999.999D
#End Region 'Constants
#Region " Properties "
	'If any of the following properties return a GX instance variable instance, the property is a reference
	'type so it is possible for a client to modify the object returned by the property, even though the 
	'property is read-only. To avoid this make a copy of the object before returning it from the property.
	'If ever a type such as a structure (e.g. Point) or string type (e.g. String) is used for an instance
	'variable a wrapper class is required so that is type is required because it can be changed by the client.
	Public Property RowID() As String
		Get
			Return mstrRowID
		End Get
		Set(ByVal Value As String)
			' Nothing becomes an empty string and whitespace is trimmed, so " abc " is stored as
			' "abc"; every string setter below follows this pattern.
			If Value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = Value.Trim
		End Set
	End Property
	Public Property DeductionID() As String
		Get
			Return mstrDeductionID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrDeductionID = String.Empty Else mstrDeductionID = Value.Trim
		End Set
	End Property
	Public Property Description() As String
		Get
			Return mstrDescription
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrDescription = String.Empty Else mstrDescription = Value.Trim
		End Set
	End Property
	Public Property T4Box() As String
		Get
			Return mstrT4Box
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrT4Box = String.Empty Else mstrT4Box = Value.Trim
		End Set
	End Property
	Public Property RL1Box() As String
		Get
			Return mstrRL1Box
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrRL1Box = String.Empty Else mstrRL1Box = Value.Trim
		End Set
	End Property
	Public Property DeductionType() As String
		Get
			Return mstrDeductionType
		End Get
		Set(ByVal Value As String)
			' The trimmed value is what the generic check later looks up with StExists, so padding
			' can't make a valid code fail.
			If Value Is Nothing Then mstrDeductionType = String.Empty Else mstrDeductionType = Value.Trim
		End Set
	End Property
	Public Property Tag() As String
		Get
			Return mstrTag
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrTag = String.Empty Else mstrTag = Value.Trim
		End Set
	End Property
	Public Property MaxAnnualContribution() As Decimal
		Get
			Return mdecMaxAnnualContribution
		End Get
		Set(ByVal Value As Decimal)
			' Math.Round uses round-half-to-even by default: 1.23445 is stored as 1.2344 and
			' 1.23455 as 1.2346.
			mdecMaxAnnualContribution = System.Math.Round(Value, 4)
		End Set
	End Property
	Public Property EmployerShareRate() As Decimal
		Get
			Return mdecEmployerShareRate
		End Get
		Set(ByVal Value As Decimal)
			' Rounded to 3 places half-to-even: 0.1235 becomes 0.124 and 0.1245 also becomes
			' 0.124.
			mdecEmployerShareRate = System.Math.Round(Value, 3)
		End Set
	End Property
	Public Property EmployerShareExpenseAccountID() As String
		Get
			Return mstrEmployerShareExpenseAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrEmployerShareExpenseAccountID = String.Empty Else mstrEmployerShareExpenseAccountID = Value.Trim
		End Set
	End Property
	Public Property LiabilityAccountID() As String
		Get
			Return mstrLiabilityAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrLiabilityAccountID = String.Empty Else mstrLiabilityAccountID = Value.Trim
		End Set
	End Property
	Public Property ExpenseAccountID() As String
		Get
			Return mstrExpenseAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrExpenseAccountID = String.Empty Else mstrExpenseAccountID = Value.Trim
		End Set
	End Property
	Public Property IncomeAccountID() As String
		Get
			Return mstrIncomeAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrIncomeAccountID = String.Empty Else mstrIncomeAccountID = Value.Trim
		End Set
	End Property
	Public Property IsActive() As Boolean
		Get
			Return mblnIsActive
		End Get
		Set(ByVal Value As Boolean)
			mblnIsActive = Value
		End Set
	End Property
#End Region 'Properties
#Region " ValidForInsertUpdateGen "
	''' <summary>
	''' Runs the field checks in a fixed order and returns False at the first failure after calling
	''' glbError.SetError with the field's menmFields value and name. IsValidForInsert reads that
	''' code and field afterwards, so the order decides which error the caller sees.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		Dim objGXDeductions As clsGXDeductions
		Dim objGXAccounts As clsGXAccounts
		'Check for a null reference value
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
			Return False
		End If
		'Check for a null reference value
		If (Len(mstrDeductionID) <> 0) And (Len(mstrDeductionID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.DeductionID, "DeductionID")
			Return False
		End If
		If Len(mstrDescription) > mcintDescriptionMaxLength Then
			'Length is greater than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description")
			Return False
		End If
		' A literal 1 is used here rather than mcintDescriptionMinLength; both are 1, so an empty
		' Description fails.
		If Len(mstrDescription) < 1 Then
			'Length is less than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description")
			Return False
		End If
		If Len(mstrT4Box) > mcintT4BoxMaxLength Then
			'Length is greater than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.T4Box, "T4Box")
			Return False
		End If
		If Len(mstrT4Box) < mcintT4BoxMinLength Then
			'Length is less than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.T4Box, "T4Box")
			Return False
		End If
		If Len(mstrRL1Box) > mcintRL1BoxMaxLength Then
			'Length is greater than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.RL1Box, "RL1Box")
			Return False
		End If
		If Len(mstrRL1Box) < mcintRL1BoxMinLength Then
			'Length is less than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.RL1Box, "RL1Box")
			Return False
		End If
		' DeductionType must be a value that StExists finds in the CRASource static list; an empty
		' or unknown code fails with NotWithinEnumLimits.
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.CRASource, mstrDeductionType) = False Then
			'Not in static type enumeration
			glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.DeductionType, "DeductionType")
			Return False
		End If
		If Len(mstrTag) > mcintTagMaxLength Then
			'Length is greater than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Tag, "Tag")
			Return False
		End If
		If Len(mstrTag) < mcintTagMinLength Then
			'Length is less than the field length
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Tag, "Tag")
			Return False
		End If
		If (mdecMaxAnnualContribution < mcdecMaxAnnualContributionMinValue) Or (mdecMaxAnnualContribution > mcdecMaxAnnualContributionMaxValue) Then
			'Value out of range
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.MaxAnnualContribution, "MaxAnnualContribution", CStr(mcdecMaxAnnualContributionMinValue), CStr(mcdecMaxAnnualContributionMaxValue))
			Return False
		End If
		If (mdecEmployerShareRate < mcdecEmployerShareRateMinValue) Or (mdecEmployerShareRate > mcdecEmployerShareRateMaxValue) Then
			'Value out of range
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.EmployerShareRate, "EmployerShareRate", CStr(mcdecEmployerShareRateMinValue), CStr(mcdecEmployerShareRateMaxValue))
			Return False
		End If
		'Check for a null reference value
		If (Len(mstrEmployerShareExpenseAccountID) <> 0) And (Len(mstrEmployerShareExpenseAccountID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID")
			Return False
		End If
		'Validate existence of the parent when a non-null value is present
		If mstrEmployerShareExpenseAccountID <> String.Empty Then
			objGXAccounts = GetEmployerShareExpenseAccount()
			If objGXAccounts Is Nothing Then
				glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing _
					, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID")
				Return False
			End If
			' InStr returns 0 when TypeCode is not found within the one-letter string "E", so an
			' account with TypeCode "E" passes and one with "L" fails.
			If InStr("E", objGXAccounts.TypeCode) = 0 Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode _
					, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID")
				Return False
			End If
			If Not objGXAccounts.IsPostable Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode _
					, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID")
				Return False
			End If
		End If
		'Check for a null reference value
		If (Len(mstrLiabilityAccountID) <> 0) And (Len(mstrLiabilityAccountID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.LiabilityAccountID, "LiabilityAccountID")
			Return False
		End If
		'Validate existence of the parent when a non-null value is present
		If mstrLiabilityAccountID <> String.Empty Then
			objGXAccounts = GetLiabilityAccount()
			If objGXAccounts Is Nothing Then
				glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing _
					, menmFields.LiabilityAccountID, "LiabilityAccountID")
				Return False
			End If
			' The liability account must have TypeCode "L" and is checked with IsUserPostable,
			' while the other three accounts are checked with IsPostable.
			If InStr("L", objGXAccounts.TypeCode) = 0 Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode _
					, menmFields.LiabilityAccountID, "LiabilityAccountID")
				Return False
			End If
			If Not objGXAccounts.IsUserPostable Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode _
					, menmFields.LiabilityAccountID, "LiabilityAccountID")
				Return False
			End If
		End If
		'Check for a null reference value
		If (Len(mstrExpenseAccountID) <> 0) And (Len(mstrExpenseAccountID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ExpenseAccountID, "ExpenseAccountID")
			Return False
		End If
		'Validate existence of the parent when a non-null value is present
		If mstrExpenseAccountID <> String.Empty Then
			objGXAccounts = GetExpenseAccount()
			If objGXAccounts Is Nothing Then
				glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing _
					, menmFields.ExpenseAccountID, "ExpenseAccountID")
				Return False
			End If
			If InStr("E", objGXAccounts.TypeCode) = 0 Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode _
					, menmFields.ExpenseAccountID, "ExpenseAccountID")
				Return False
			End If
			If Not objGXAccounts.IsPostable Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode _
					, menmFields.ExpenseAccountID, "ExpenseAccountID")
				Return False
			End If
		End If
		'Check for a null reference value
		If (Len(mstrIncomeAccountID) <> 0) And (Len(mstrIncomeAccountID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.IncomeAccountID, "IncomeAccountID")
			Return False
		End If
		'Validate existence of the parent when a non-null value is present
		If mstrIncomeAccountID <> String.Empty Then
			objGXAccounts = GetIncomeAccount()
			If objGXAccounts Is Nothing Then
				glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing _
					, menmFields.IncomeAccountID, "IncomeAccountID")
				Return False
			End If
			' The income account must carry TypeCode "I"; failure codes follow the same sequence
			' as the other accounts: missing, then wrong type, then not postable.
			If InStr("I", objGXAccounts.TypeCode) = 0 Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode _
					, menmFields.IncomeAccountID, "IncomeAccountID")
				Return False
			End If
			If Not objGXAccounts.IsPostable Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode _
					, menmFields.IncomeAccountID, "IncomeAccountID")
				Return False
			End If
		End If
		'Ensure that Description doesn't already exist
		objGXDeductions = prvGXDeductions.GetByDescription(mstrDescription)
		If (Not objGXDeductions Is Nothing) AndAlso (objGXDeductions.RowID <> mstrRowID) Then
			glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.Description, "Description")
			Return False
		End If
		Return True
	End Function
#End Region 'ValidForInsertUpdateGen
#Region " ValidForDeleteGen "
	''' <summary>
	''' Protected, so callers go through IsValidForDelete. All three checks use DeductionID; the
	''' existence check runs first, so a missing row reports RecordToDeleteDoesNotExist even if
	''' references remain.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
		If Not prvGXDeductions.Exists(mstrDeductionID) Then
			glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
			Return False
		End If
		' Any referencing row blocks the delete. Employee deductions are counted before pay cheque
		' details, so when both exist the error names the EmployeeDeductions table.
		If prvGXEmployeeDeductions.CountByDeductionID(mstrDeductionID) > 0 Then
			'Can't delete because there are occurences of this key in another table
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable _
				, menmFields.DeductionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.EmployeeDeductions))
			Return False
		End If
		If prvGXPayChequeDetails.CountByDeductionID(mstrDeductionID) > 0 Then
			'Can't delete because there are occurences of this key in another table
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable _
				, menmFields.DeductionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails))
			Return False
		End If
		Return True
	End Function
#End Region 'ValidForDeleteGen
#Region " Accessors "
	Public Function GetEmployerShareExpenseAccount() As clsGXAccounts
		' An empty ID returns Nothing without a lookup. IsValidForInsertUpdateGen calls these
		' accessors only for non-empty IDs, so Nothing there means the key was not found.
		If mstrEmployerShareExpenseAccountID = String.Empty Then Return Nothing
		Return prvGXAccounts.GetByKey(mstrEmployerShareExpenseAccountID)
	End Function
	Public Function GetLiabilityAccount() As clsGXAccounts
		If mstrLiabilityAccountID = String.Empty Then Return Nothing
		Return prvGXAccounts.GetByKey(mstrLiabilityAccountID)
	End Function
	Public Function GetExpenseAccount() As clsGXAccounts
		If mstrExpenseAccountID = String.Empty Then Return Nothing
		Return prvGXAccounts.GetByKey(mstrExpenseAccountID)
	End Function
	Public Function GetIncomeAccount() As clsGXAccounts
		If mstrIncomeAccountID = String.Empty Then Return Nothing
		Return prvGXAccounts.GetByKey(mstrIncomeAccountID)
	End Function
	''' <summary>
	''' The list key is the DeductionID alone; unlike RowID, it is not compared in the uniqueness
	''' check.
	''' </summary>
	Public Function GetListKey() As String
		Return (mstrDeductionID)
	End Function
	''' <summary>
	''' MemberwiseClone makes a shallow copy. Every field is a String, Decimal or Boolean, so
	''' setting a property on the clone does not change the original.
	''' </summary>
	Public Function Clone() As clsGXDeductions
		Return CType(MemberwiseClone(), clsGXDeductions)
	End Function
#End Region 'Accessors 
#Region " Constructors "
	''' <summary>
	''' Assigns fields directly instead of through the properties, so these values are not trimmed
	''' or rounded; Validate and the generic checks see them exactly as passed. RowID and
	''' DeductionID stay empty.
	''' </summary>
	Public Sub New(ByVal strDescription As String, ByVal strT4Box As String, ByVal strRL1Box As String _
			, ByVal strDeductionType As String, ByVal strTag As String, ByVal decMaxAnnualContribution As Decimal _
			, ByVal decEmployerShareRate As Decimal, ByVal strEmployerShareExpenseAccountID As String _
			, ByVal strLiabilityAccountID As String, ByVal strExpenseAccountID As String _
			, ByVal strIncomeAccountID As String, ByVal blnIsActive As Boolean)
		mstrDescription = strDescription
		mstrT4Box = strT4Box
		mstrRL1Box = strRL1Box
		mstrDeductionType = strDeductionType
		mstrTag = strTag
		mdecMaxAnnualContribution = decMaxAnnualContribution
		mdecEmployerShareRate = decEmployerShareRate
		mstrEmployerShareExpenseAccountID = strEmployerShareExpenseAccountID
		mstrLiabilityAccountID = strLiabilityAccountID
		mstrExpenseAccountID = strExpenseAccountID
		mstrIncomeAccountID = strIncomeAccountID
		mblnIsActive = blnIsActive
	End Sub
	Public Sub New()
	End Sub
#End Region 'Constructors
#Region " ValidatePolicyAccount "
	''' <summary>
	''' Policy checks in Validate run before the generic checks, so an empty Description reports
	''' ErPrDeductionNameRequired rather than StringTooSmallForField. The three flags choose which
	''' accounts are required.
	''' </summary>
	Public Function IsValidForInsert(ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean, ByVal blnIsIncome As Boolean) As Boolean
		If Not Validate(blnIsRemittance, blnIsExpense, blnIsIncome) Then Return False
		If Not IsValidForInsertUpdateGen() Then
			' This relies on ErrorCode and ErrorField still holding what the failing generic check
			' set. A duplicate Description is re-raised as Payroll.DeductionNameMustBeUnique; every other generic
			' error passes through unchanged.
			Select Case glbError.ErrorCode
				Case utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord
					' Only a uniqueness failure on Description is replaced; other failures keep
					' the code and field set by the generic check.
					If glbError.ErrorField = menmFields.Description Then
						glbError.SetError(utlMsgBase.Payroll.DeductionNameMustBeUnique)
					End If
			End Select
			Return False
		End If
		Return True
	End Function
	''' <summary>
	''' Update uses exactly the insert rules; an update passes the uniqueness check only because the
	''' matching record's RowID equals this one's.
	''' </summary>
	Public Function IsValidForUpdate(ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean, ByVal blnIsIncome As Boolean) As Boolean
		Return IsValidForInsert(blnIsRemittance, blnIsExpense, blnIsIncome)
	End Function
	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then Return False
		Return True
	End Function
	''' <summary>
	''' Reads through the property getters, which return the stored fields. When blnIsRemittance is
	''' True, blnIsExpense and blnIsIncome are ignored. Example: remittance with EmployerShareRate
	''' 0.5 and an empty EmployerShareExpenseAccountID fails at the third check; with rate 0 the
	''' expense account may be empty.
	''' </summary>
	Private Function Validate(ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean _
			, ByVal blnIsIncome As Boolean) As Boolean
		If Description = String.Empty Then
			glbError.SetError(utlMsgBase.Payroll.ErPrDeductionNameRequired, menmFields.Description)
			Return False
		End If
		If blnIsRemittance Then
			' A remittance needs a liability account; a missing one is reported with the
			' AccountWrongTypeCode message against LiabilityAccountID.
			If LiabilityAccountID = "" Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.LiabilityAccountID)
				Return False
			End If
			If EmployerShareRate < 0 Then
				glbError.SetError(utlMsgBase.Payroll.ErPrEmpShareRateNegative, menmFields.EmployerShareRate)
				Return False
			End If
			If (EmployerShareRate > 0) And (EmployerShareExpenseAccountID = "") Then
				glbError.SetError(utlMsgBase.Payroll.ErPrPayTypeExpAcctRequired, menmFields.EmployerShareExpenseAccountID)
				Return False
			End If
		Else
			' Without remittance, both flags may be True, and the expense account is checked
			' before the income account.
			If (blnIsExpense) And (ExpenseAccountID = "") Then
				glbError.SetError(utlMsgBase.Payroll.ErPrPayTypeExpAcctRequired, menmFields.ExpenseAccountID)
				Return False
			End If
			If (blnIsIncome) And (IncomeAccountID = "") Then
				glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.IncomeAccountID)
				Return False
			End If
		End If
		' A negative amount is caught here first, so the generic range check reports only values
		' above 99999999.99.
		If MaxAnnualContribution < 0 Then
			glbError.SetError(utlMsgBase.Payroll.ErPrMaxAnnualContribNegative, menmFields.MaxAnnualContribution)
			Return False
		End If
		If Tag = String.Empty Then
			glbError.SetError(utlMsgBase.Payroll.ErDeductionInvalidTag, menmFields.Tag)
			Return False
		End If
		Return True
	End Function
#End Region 'ValidatePolicyAccount
#Region " Enumerated Types "
	''' <summary>
	''' These numbers are passed to SetError as field identifiers, and IsValidForInsert compares
	''' ErrorField against Description. The values must stay distinct, and they do not overlap
	''' clsGXEmployeeBenefits, which starts at 301.
	''' </summary>
	Friend Enum menmFields
		RowID = 287
		DeductionID = 288
		Description = 289
		T4Box = 290
		RL1Box = 291
		DeductionType = 292
		Tag = 293
		MaxAnnualContribution = 294
		EmployerShareRate = 295
		EmployerShareExpenseAccountID = 296
		LiabilityAccountID = 297
		ExpenseAccountID = 298
		IncomeAccountID = 299
		IsActive = 300
	End Enum
#End Region
End Class
End Namespace
