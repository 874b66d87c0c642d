' Represents one T1163 code row (a numeric code with a description, a report section, an account
' type and a display flag) and validates it before write or delete. IsValidForInsertUpdateGen runs
' the field, static-lookup and code-uniqueness checks. IsValidForInsert then reshapes two of its
' errors and runs UserCheck, which compares the code's account type with the accounts already
' using it, and IsValidForUpdate repeats all of that. Delete requires the row to exist and to be
' unused by any account. All failures go through glbError and return False.
Namespace AEDB
Friend Class clsGXT1163Codes
	
	#Region " Class Properties"
	
	'*****************************************************************************
	'*   RowID 
	'*****************************************************************************
	Protected mstrRowID As String = String.Empty
	Public Property RowID() As String
	Get
		Return mstrRowID
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrRowID = String.Empty
		Else
			mstrRowID = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   T1163CodeID 
	'*****************************************************************************
	Protected mstrT1163CodeID As String = String.Empty
	Public Property T1163CodeID() As String
	Get
		Return mstrT1163CodeID
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrT1163CodeID = String.Empty
		Else
			mstrT1163CodeID = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   Code 
	'*****************************************************************************
	Protected mintCode As Integer
	''' <summary>
	''' Validation allows 1 to 99999999, so the default of 0 fails until a code is assigned.
	''' </summary>
	Public Property Code() As Integer
	Get
		Return mintCode
	End Get
	Set(ByVal Value As Integer)
		mintCode = Value
	End Set
	End Property
	
	Friend Const mcintCodeMinValue As Integer = 1
	Friend Const mcintCodeMaxValue As Integer = 99999999
	
	
	'*****************************************************************************
	'*   Description 
	'*****************************************************************************
	Protected mstrDescription As String = String.Empty
	''' <summary>
	''' Trimmed on set, so an all-space description becomes empty and fails the minimum length of 1.
	''' </summary>
	Public Property Description() As String
	Get
		Return mstrDescription
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrDescription = String.Empty
		Else
			mstrDescription = Value.Trim
		End If
	End Set
	End Property
	
	Friend Const mcintDescriptionMinLength As Integer = 1
	Friend Const mcintDescriptionMaxLength As Integer = 500
	
	'*****************************************************************************
	'*   ReportSection 
	'*****************************************************************************
	Protected mstrReportSection As String
	''' <summary>
	''' Validation requires this value to match an entry of the T1163SectionEdit static list.
	''' </summary>
	Public Property ReportSection() As String
	Get
		Return mstrReportSection
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrReportSection = String.Empty
		Else
			mstrReportSection = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   AccountType 
	'*****************************************************************************
	Protected mstrAccountType As String
	''' <summary>
	''' Validation requires this value to match an entry of the T1163AccountType static list;
	''' UserCheck treats the values "E" and "I" specially.
	''' </summary>
	Public Property AccountType() As String
	Get
		Return mstrAccountType
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrAccountType = String.Empty
		Else
			mstrAccountType = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   ShowOnAgriStabilitySupplementary 
	'*****************************************************************************
	Protected mblnShowOnAgriStabilitySupplementary As Boolean
	Public Property ShowOnAgriStabilitySupplementary() As Boolean
	Get
		Return mblnShowOnAgriStabilitySupplementary
	End Get
	Set(ByVal Value As Boolean)
		mblnShowOnAgriStabilitySupplementary = Value
	End Set
	End Property
	
	
	
	#End Region
	
	#Region " Validation "
	
	''' <summary>
	''' The first failing check sets glbError and returns, and IsValidForInsert inspects that error
	''' code and field afterwards, so the order of checks decides which error it sees.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		Dim objT1163Code As clsGXT1163Codes
		
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXT1163Codes.menmFields.RowID, "RowID")
			Return False
		End If
		
		If (Len(mstrT1163CodeID) <> 0) And (Len(mstrT1163CodeID) <> 36) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXT1163Codes.menmFields.T1163CodeID, "T1163CodeID")
			Return False
		End If
		
		' For example, Code 0 or 100000000 fails with NumericValueInvalid, and the message gets
		' the range 1 to 99999999 as text.
		If mintCode < 1 Or mintCode > mcintCodeMaxValue Then
			Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXT1163Codes.menmFields.Code, "Code", CStr(1), CStr(mcintCodeMaxValue))
			Return False
		End If
		
		If Len(mstrDescription) > mcintDescriptionMaxLength Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXT1163Codes.menmFields.Description, "Description")
			Return False
		End If
		If Len(mstrDescription) < 1 Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXT1163Codes.menmFields.Description, "Description")
			Return False
		End If
		
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T1163SectionEdit, mstrReportSection) = False Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, clsGXT1163Codes.menmFields.ReportSection, "ReportSection")
			Return False
		End If
		
		
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T1163AccountType, mstrAccountType) = False Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, clsGXT1163Codes.menmFields.AccountType, "AccountType")
			Return False
		End If
		
		' A record with the same code is a conflict only if its RowID differs, so editing a record
		' that keeps its own RowID passes. For example, with code 12 held by a row whose RowID is
		' not empty, a new record with code 12 and an empty RowID fails with
		' UniqueUsedByAnotherRecord.
		objT1163Code = prvGXT1163Codes.GetByCode(mintCode)
		If objT1163Code IsNot Nothing Then
			If objT1163Code.RowID <> mstrRowID Then
				Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, clsGXT1163Codes.menmFields.Code, "Code")
				Return False
			End If
		End If
		
		Return True
	End Function
	
	Protected Function IsValidForDeleteGen() As Boolean
		
		If prvGXT1163Codes.Exists(mstrT1163CodeID) = False Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
			Return False
		End If
		
		' A code referenced by any account cannot be deleted; the error names the Accounts table
		' through its description.
		If prvGXAccounts.CountByT1163CodeID(mstrT1163CodeID) > 0 Then
			Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXT1163Codes.menmFields.T1163CodeID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts))
			Return False
		End If
		
		Return True
	End Function
	
	#End Region
	
	#Region " Record Methods "
	
	Friend Enum menmFields
		RowID = 653
		T1163CodeID = 654
		Code = 655
		Description = 656
		ReportSection = 657
		AccountType = 658
		ShowOnAgriStabilitySupplementary = 659
	End Enum
	
	Public Function GetListKey() As String
		Return mstrT1163CodeID
	End Function
	
	Public Function Clone() As clsGXT1163Codes
		Return DirectCast(Me.MemberwiseClone, clsGXT1163Codes)
	End Function
	
	Public Sub New(ByVal intCode As Integer, ByVal strDescription As String, ByVal strReportSection As String, ByVal strAccountType As String, ByVal blnShowOnAgriStabilitySupplementary As Boolean)
		mintCode = intCode
		mstrDescription = strDescription
		mstrReportSection = strReportSection
		mstrAccountType = strAccountType
		mblnShowOnAgriStabilitySupplementary = blnShowOnAgriStabilitySupplementary
	End Sub
	
	Public Sub New()
	End Sub
	
	''' <summary>
	''' On failure, two errors are re-issued. A duplicate Code is set again without field details,
	''' and a too-short Description becomes ForeignKeyRequired. Any other error is left as
	''' IsValidForInsertUpdateGen set it.
	''' </summary>
	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen() Then
			If glbError.ErrorCode = utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord Then
				If glbError.ErrorField = clsGXT1163Codes.menmFields.Code Then
					Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord)
				End If
				
			ElseIf glbError.ErrorCode = utlMsgBase.DatagenNew.StringTooSmallForField Then
				If glbError.ErrorField = clsGXT1163Codes.menmFields.Description Then
					Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired)
				End If
			End If
			Return False
		End If
		If Not UserCheck() Then Return False
		Return True
	End Function
	
	''' <summary>
	''' Update runs exactly the insert path, including the error remapping and UserCheck.
	''' </summary>
	Public Function IsValidForUpdate() As Boolean
		Return IsValidForInsert()
	End Function
	
	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then
			Return False
		End If
		Return True
	End Function
	
	''' <summary>
	''' Code 0 shows the description alone. Otherwise, for example, Code 12 with description "Seed"
	''' gives "12 - Seed".
	''' </summary>
	Public ReadOnly Property CodeString() As String
	Get
			If Code = 0 Then
				Return Description
			End If
			Return Code & " - " & Description
	End Get
	End Property
	
	''' <summary>
	''' An "E" code may not be used by accounts of type "I", and an "I" code not by accounts of type
	''' "E". For example, AccountType "E" with two "I" accounts on this T1163CodeID counts 2 and
	''' fails with T1163UsedOnIncomeAccount. Any other AccountType skips both checks.
	''' </summary>
	Private Function UserCheck() As Boolean
		If AccountType = "E" Then
			If mgrGXAccounts.CountByT1163CodeIDTypeCode(T1163CodeID, "I") > 0 Then
				Call glbError.SetError(utlMsgBase.T1163T2042.T1163UsedOnIncomeAccount, clsGXT1163Codes.menmFields.AccountType)
				Return False
			End If
		End If
		If AccountType = "I" Then
			If mgrGXAccounts.CountByT1163CodeIDTypeCode(T1163CodeID, "E") > 0 Then
				Call glbError.SetError(utlMsgBase.T1163T2042.T1163UsedOnExpenseAccount, clsGXT1163Codes.menmFields.AccountType)
				Return False
			End If
		End If
		Return True
	End Function

	#End Region
	
End Class
End Namespace
