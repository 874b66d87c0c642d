''' <summary>
''' Holds one settings row that links an FMPRO database, crop and analyst record type to an account,
''' and validates it before insert, update or delete. Property setters trim input and turn Nothing
''' into an empty string. Insert and update share one chain of checks that stops at the first
''' failure, reports it through glbError.SetError and returns False; that chain loads the linked
''' account through GetAccount. Delete only checks that a row exists with the database, crop and
''' record-type key, the same fields GetListKey joins.
''' </summary>
Class clsGXFMPROImportAccountSettings
	
	Protected mstrRowID As String
	Protected mstrFMPRODatabaseID As String
	Protected mstrFMPROCropID As String
	Protected mstrAnalystRecordType As String
	Protected mstrAccountID As String
	
	Public Property RowID As String
		Get
			Return mstrRowID
		End Get
		
		Set
			' Nothing becomes an empty string and other values are trimmed, so later checks and
			' keys do not see Nothing or surrounding spaces from this path; every setter here
			' follows this rule.
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
			End If
		End Set
	End Property
	
	Public Property FMPRODatabaseID As String
		Get
			Return mstrFMPRODatabaseID
		End Get
		
		Set
			If Value Is Nothing Then
				mstrFMPRODatabaseID = String.Empty
			Else
				mstrFMPRODatabaseID = Value.Trim
			End If
		End Set
	End Property
	
	Public Property FMPROCropID As String
		Get
			Return mstrFMPROCropID
		End Get
		
		Set
			If Value Is Nothing Then
				mstrFMPROCropID = String.Empty
			Else
				mstrFMPROCropID = Value.Trim
			End If
		End Set
	End Property
	
	Public Property AnalystRecordType As String
		Get
			Return mstrAnalystRecordType
		End Get
		
		Set
			If Value Is Nothing Then
				mstrAnalystRecordType = String.Empty
			Else
				mstrAnalystRecordType = Value.Trim
			End If
		End Set
	End Property
	
	Public Property AccountID As String
		Get
			Return mstrAccountID
		End Get
		
		Set
			If Value Is Nothing Then
				mstrAccountID = String.Empty
			Else
				mstrAccountID = Value.Trim
			End If
		End Set
	End Property
	
	Public Function IsValidForInsertUpdateGen() As Boolean
		
		' An ID is accepted when it is empty or exactly 36 characters long, so a 35-character
		' value fails. Len of Nothing is 0, so an unset field passes this test.
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
			Return False
		End If
		
		If (Len(mstrFMPRODatabaseID) <> 0) And (Len(mstrFMPRODatabaseID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.FMPRODatabaseID, "FMPRODatabaseID", "", "")
			Return False
		End If
		
		If (Len(mstrFMPROCropID) <> 0) And (Len(mstrFMPROCropID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.FMPROCropID, "FMPROCropID", "", "")
			Return False
		End If
		
		' The record type must be a value that mgrGXStatic.StExists accepts for the
		' FMPRORecordType list. This check runs even when the type is empty.
		If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.FMPRORecordType, mstrAnalystRecordType)) Then
			Call glbError.SetError(-1443298289, menmFields.AnalystRecordType, "AnalystRecordType", "", "")
			Return False
		End If
		
		If (Len(mstrAccountID) <> 0) And (Len(mstrAccountID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.AccountID, "AccountID", "", "")
			Return False
		End If
		
		' The length test above lets an empty AccountID through, so this separate test makes the
		' account required.
		If mstrAccountID = String.Empty Then
			Call glbError.SetError(1067296858, menmFields.AccountID, "AccountID", "", "")
			Return False
		End If
		
		Dim Account As clsGXAccounts
		Account = GetAccount()
		If Account Is Nothing Then
			Call glbError.SetError(888933933, menmFields.AccountID, "AccountID", "", "")
			Return False
		End If
		
		' InStr looks for TypeCode inside "IV", so "I", "V" and "IV" pass and a code such as "X"
		' fails. An empty TypeCode also passes, because InStr returns 1 for an empty search
		' string.
		If InStr("IV", Account.TypeCode) = 0 Then
			Call glbError.SetError(1296435713, menmFields.AccountID, "AccountID", "", "")
			Return False
		End If
		
		If Account.IsPostable = False Then
			Call glbError.SetError(7373719, menmFields.AccountID, "AccountID", "", "")
			Return False
		End If
		
		Return True
		
	End Function
	
	Protected Function IsValidForDeleteGen() As Boolean
		
		If prvGXFMPROImportAccountSettings.Exists(mstrFMPRODatabaseID, mstrFMPROCropID, mstrAnalystRecordType) = False Then
			Call glbError.SetError(-1498521962, "", "", "")
			Return False
		End If
		
		Return True
		
	End Function
	
	Public Function GetAccount() As clsGXAccounts
		
		If mstrAccountID = String.Empty Then
			Return Nothing
		End If
		
		Return prvGXAccounts.GetByKey(mstrAccountID)
		
	End Function
	
	Public Function GetListKey() As String
		
		Dim strKey As String
		
		' Database "A", crop "B" and type "T" give the key "A,B,T".
		strKey = mstrFMPRODatabaseID & "," & mstrFMPROCropID & "," & mstrAnalystRecordType
		
		Return strKey
		
	End Function
	
	Public Function Clone() As clsGXFMPROImportAccountSettings
		Return Me.MemberwiseClone
	End Function
	
	''' <summary>
	''' The arguments go straight into the fields and bypass the setters, so they are not trimmed
	''' and Nothing is kept. The parameterless constructor leaves mstrAnalystRecordType unset, so it
	''' stays Nothing until the property is assigned.
	''' </summary>
	Public Sub New(ByVal strAnalystRecordType As String, ByVal strAccountID As String)
		mstrRowID = String.Empty
		mstrFMPRODatabaseID = String.Empty
		mstrFMPROCropID = String.Empty
		mstrAccountID = String.Empty
		
		mstrAnalystRecordType = strAnalystRecordType
		mstrAccountID = strAccountID
	End Sub
	
	Public Sub New()
		mstrRowID = String.Empty
		mstrFMPRODatabaseID = String.Empty
		mstrFMPROCropID = String.Empty
		mstrAccountID = String.Empty
		
	End Sub
	
	Public Function IsValidForInsert() As Boolean
		
		If IsValidForInsertUpdateGen() = False Then
			Return False
		End If
		
		Return True
		
	End Function
	
	Public Function IsValidForUpdate() As Boolean
		
		If IsValidForInsertUpdateGen() = False Then
			Return False
		End If
		
		Return True
		
	End Function
	
	Public Function IsValidForDelete() As Boolean
		
		If IsValidForDeleteGen() = False Then
			Return False
		End If
		
		Return True
		
	End Function
	
	Friend Enum menmFields
		RowID = 389
		FMPRODatabaseID = 390
		FMPROCropID = 391
		AnalystRecordType = 392
		AccountID = 393
	End Enum
	
End Class
