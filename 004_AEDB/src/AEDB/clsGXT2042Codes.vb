' Represents one T2042 code row (a numeric code, a description and an account type) and validates
' it before write or delete. The checks follow clsGXT1163Codes without the report section and
' without the account-type consistency check. IsValidForInsertUpdateGen validates fields, the
' static lookup and code uniqueness, IsValidForInsert reshapes two of its errors, and
' IsValidForUpdate repeats insert. Delete requires the row to exist and no account to reference
' it. Errors go through glbError with a False return.
Namespace AEDB
Friend Class clsGXT2042Codes
	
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
	'*   T2042CodeID 
	'*****************************************************************************
	Protected mstrT2042CodeID As String = String.Empty
	Public Property T2042CodeID() As String
	Get
		Return mstrT2042CodeID
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrT2042CodeID = String.Empty
		Else
			mstrT2042CodeID = Value.Trim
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
	'*   AccountType 
	'*****************************************************************************
	Protected mstrAccountType As String
	''' <summary>
	''' Validation requires this value to match an entry of the T2042AccountType static list.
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
	
	
	
	#End Region
	
	#Region " Validation "
	
	Public Function IsValidForInsertUpdateGen() As Boolean
		Dim objT2042Code As clsGXT2042Codes
		
		' Each ID must be empty or exactly 36 characters; only the length is checked, not the
		' characters.
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXT2042Codes.menmFields.RowID, "RowID")
			Return False
		End If
		
		If (Len(mstrT2042CodeID) <> 0) And (Len(mstrT2042CodeID) <> 36) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXT2042Codes.menmFields.T2042CodeID, "T2042CodeID")
			Return False
		End If
		
		If mintCode < 1 Or mintCode > mcintCodeMaxValue Then
			Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXT2042Codes.menmFields.Code, "Code", CStr(1), CStr(mcintCodeMaxValue))
			Return False
		End If
		
		If Len(mstrDescription) > mcintDescriptionMaxLength Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXT2042Codes.menmFields.Description, "Description")
			Return False
		End If
		If Len(mstrDescription) < 1 Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXT2042Codes.menmFields.Description, "Description")
			Return False
		End If
		
		
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T2042AccountType, mstrAccountType) = False Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, clsGXT2042Codes.menmFields.AccountType, "AccountType")
			Return False
		End If
		
		' A record with the same code conflicts only when its RowID differs, so saving an existing
		' record under its own RowID passes. For example, a new record with an empty RowID and
		' code 5 fails if a row with a non-empty RowID already has code 5.
		objT2042Code = prvGXT2042Codes.GetByCode(mintCode)
		If objT2042Code IsNot Nothing Then
			If objT2042Code.RowID <> mstrRowID Then
				Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, clsGXT2042Codes.menmFields.Code, "Code")
				Return False
			End If
		End If
		
		Return True
	End Function
	
	Protected Function IsValidForDeleteGen() As Boolean
		
		If prvGXT2042Codes.Exists(mstrT2042CodeID) = False Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
			Return False
		End If
		
		' A code still referenced by any account cannot be deleted; the error names the Accounts
		' table through its description.
		If prvGXAccounts.CountByT2042CodeID(mstrT2042CodeID) > 0 Then
			Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXT2042Codes.menmFields.T2042CodeID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts))
			Return False
		End If
		
		Return True
	End Function
	
	#End Region
	
	#Region " Record Methods "
	
	''' <summary>
	''' Field codes for glbError, one per property, distinct from those of the other classes in this
	''' document.
	''' </summary>
	Friend Enum menmFields
		RowID = 660
		T2042CodeID = 661
		Code = 662
		Description = 663
		AccountType = 664
	End Enum
	
	Public Function GetListKey() As String
		Return mstrT2042CodeID
	End Function
	
	Public Function Clone() As clsGXT2042Codes
		Return DirectCast(Me.MemberwiseClone, clsGXT2042Codes)
	End Function
	
	Public Sub New(ByVal intCode As Integer, ByVal strDescription As String, ByVal strAccountType As String)
		mintCode = intCode
		mstrDescription = strDescription
		mstrAccountType = strAccountType
	End Sub
	
	Public Sub New()
	End Sub
	
	''' <summary>
	''' On failure, a duplicate Code error is set again without field details and a too-short
	''' Description becomes ForeignKeyRequired; other errors are left unchanged.
	''' </summary>
	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen() Then
			If glbError.ErrorCode = utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord Then
				If glbError.ErrorField = clsGXT2042Codes.menmFields.Code Then
					Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord)
				End If
				
			ElseIf glbError.ErrorCode = utlMsgBase.DatagenNew.StringTooSmallForField Then
				If glbError.ErrorField = clsGXT2042Codes.menmFields.Description Then
					Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired)
				End If
			End If
			Return False
		End If
		Return True
	End Function
	
	''' <summary>
	''' Update runs exactly the insert path, including the error remapping.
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
	''' Code 0 shows the description alone. Otherwise, for example, Code 7 with description "Rent"
	''' gives "7 - Rent".
	''' </summary>
	Public ReadOnly Property CodeString() As String
	Get
			If Code = 0 Then
				Return Description
			End If
			Return Code & " - " & Description
	End Get
	End Property
	
	#End Region
	
End Class
End Namespace
