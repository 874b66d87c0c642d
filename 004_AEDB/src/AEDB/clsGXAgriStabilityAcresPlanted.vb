' Holds one acres-planted row and decides whether it may be inserted, updated or deleted. Property
' setters normalize input as it is assigned. IsValidForInsert and IsValidForUpdate run the field
' checks in IsValidForInsertUpdateGen and then the uniqueness checks in UserCheck.
' IsValidForDelete only confirms the row exists. Each check stops at the first failure, records it
' through glbError.SetError and returns False. Related commodity, account and fiscal-year rows are
' fetched on demand through the Get methods rather than kept in fields.
Namespace AEDB
Class clsGXAgriStabilityAcresPlanted
	''' <summary>
	''' Each failing check passes one of these values to glbError.SetError to identify the offending
	''' field.
	''' </summary>
	Friend Enum menmFields As Integer
		RowID = 42
		AgriStabilityAcresPlantedID = 43
		AgriStabilityCommodityID = 44
		AccountID = 45
		FiscalYearID = 46
		Acres = 47
	End Enum
	Protected mstrRowID As String
	Public Property RowID As String
		Get
			Return mstrRowID
		End Get
		Set (ByVal Value As String)
			' Nothing becomes an empty string and other values are trimmed, so validation can
			' treat empty as not set and measure lengths without null checks; every string
			' property in these classes follows this pattern.
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
			End If
		End Set
	End Property
	Protected mstrAgriStabilityAcresPlantedID As String
	Public Property AgriStabilityAcresPlantedID As String
		Get
			Return mstrAgriStabilityAcresPlantedID
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrAgriStabilityAcresPlantedID = String.Empty
			Else
				mstrAgriStabilityAcresPlantedID = Value.Trim
			End If
		End Set
	End Property
	Protected mstrAgriStabilityCommodityID As String
	Public Property AgriStabilityCommodityID As String
		Get
			Return mstrAgriStabilityCommodityID
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrAgriStabilityCommodityID = String.Empty
			Else
				mstrAgriStabilityCommodityID = Value.Trim
			End If
		End Set
	End Property
	Protected mstrAccountID As String
	Public Property AccountID As String
		Get
			Return mstrAccountID
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrAccountID = String.Empty
			Else
				mstrAccountID = Value.Trim
			End If
		End Set
	End Property
	Protected mstrFiscalYearID As String
	Public Property FiscalYearID As String
		Get
			Return mstrFiscalYearID
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrFiscalYearID = String.Empty
			Else
				mstrFiscalYearID = Value.Trim
			End If
		End Set
	End Property
	Protected mdecAcres As Decimal
	Friend Const mcdecAcresMinValue As Decimal = 0D
	Friend Const mcdecAcresMaxValue As Decimal = 100000D
	Public Property Acres As Decimal
		Get
			Return mdecAcres
		End Get
		Set (ByVal Value As Decimal)
			' Rounds to three decimals with Math.Round's default to-even rule, so 1.0005 becomes
			' 1.000 and 1.0015 becomes 1.002; the range check later sees the rounded value.
			mdecAcres = System.Math.Round(Value,3)
		End Set
	End Property

	''' <summary>
	''' Account and commodity are optional and are checked only when set, while a fiscal year is
	''' mandatory and must resolve to an existing record.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		' Only the length is tested, so empty passes, exactly 36 characters passes, and a
		' 32-character GUID without hyphens is rejected; Len treats Nothing as length 0.
		If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.RowID,"RowID","","")
			Return False
		End If
		If ((Len(mstrAgriStabilityAcresPlantedID) <> 0) And (Len(mstrAgriStabilityAcresPlantedID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.AgriStabilityAcresPlantedID,"AgriStabilityAcresPlantedID","","")
			Return False
		End If
		If ((Len(mstrAgriStabilityCommodityID) <> 0) And (Len(mstrAgriStabilityCommodityID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.AgriStabilityCommodityID,"AgriStabilityCommodityID","","")
			Return False
		End If
		If (mstrAgriStabilityCommodityID <> String.Empty) Then
			' The lookup runs only after the length check, so a malformed id never reaches
			' GetByKey; a Nothing result is reported as a missing foreign record.
			If (GetAgriStabilityCommodity() Is Nothing) Then
				Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing,menmFields.AgriStabilityCommodityID,"AgriStabilityCommodityID","","")
				Return False
			End If
		End If
		If ((Len(mstrAccountID) <> 0) And (Len(mstrAccountID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.AccountID,"AccountID","","")
			Return False
		End If
		If (mstrAccountID <> String.Empty) Then
			Dim lclsAccount As clsGXAccounts = GetAccount()
			If (lclsAccount Is Nothing) Then
				Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing,menmFields.AccountID,"AccountID","","")
				Return False
			End If
			' InStr searches for TypeCode inside "V": a TypeCode of "V" returns 1 and passes,
			' while "A" returns 0 and fails.
			If (InStr("V",lclsAccount.TypeCode) = 0) Then
				Call glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode,menmFields.AccountID,"AccountID","","")
				Return False
			End If
			' An account of the right type must also be postable, and failure is reported with the
			' class-code error.
			If (lclsAccount.IsPostable = False) Then
				Call glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode,menmFields.AccountID,"AccountID","","")
				Return False
			End If
		End If
		If ((Len(mstrFiscalYearID) <> 0) And (Len(mstrFiscalYearID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.FiscalYearID,"FiscalYearID","","")
			Return False
		End If
		If (mstrFiscalYearID = String.Empty) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired,menmFields.FiscalYearID,"FiscalYearID","","")
			Return False
		End If
		If (GetFiscalYear() Is Nothing) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing,menmFields.FiscalYearID,"FiscalYearID","","")
			Return False
		End If
		' Bounds are inclusive. A value of 100000.0004 set through the property rounds to
		' 100000.000 and passes, while 100000.0006 rounds to 100000.001 and fails.
		If ((mdecAcres < mcdecAcresMinValue) Or (mdecAcres > mcdecAcresMaxValue)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid,menmFields.Acres,"Acres",mcdecAcresMinValue.ToString,mcdecAcresMaxValue.ToString)
			Return False
		End If
		Return True
	End Function

	Protected Function IsValidForDeleteGen() As Boolean
		' Existence is checked by AgriStabilityAcresPlantedID alone, the same value GetListKey
		' returns.
		If Not (prvGXAgriStabilityAcresPlanted.Exists(mstrAgriStabilityAcresPlantedID)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist,"","","")
			Return False
		End If
		Return True
	End Function

	Public Function GetAgriStabilityCommodity() As clsGXAgriStabilityCommodities
		' An empty id returns Nothing without a provider call; GetAccount and GetFiscalYear follow
		' the same rule.
		If (mstrAgriStabilityCommodityID = String.Empty) Then
			Return Nothing
		Else
			Return prvGXAgriStabilityCommodities.GetByKey(mstrAgriStabilityCommodityID)
		End If
	End Function

	Public Function GetAccount() As clsGXAccounts
		If (mstrAccountID = String.Empty) Then
			Return Nothing
		Else
			Return prvGXAccounts.GetByKey(mstrAccountID)
		End If
	End Function

	Public Function GetFiscalYear() As clsGXFiscalYears
		If (mstrFiscalYearID = String.Empty) Then
			Return Nothing
		Else
			Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
		End If
	End Function

	Public Function GetListKey() As String
		Return (mstrAgriStabilityAcresPlantedID)
	End Function

	Public Function Clone() As clsGXAgriStabilityAcresPlanted
		' MemberwiseClone makes a shallow copy; the fields are strings and a Decimal, so assigning
		' a property on the copy leaves the original unchanged.
		Return Me.MemberwiseClone
	End Function

	''' <summary>
	''' Arguments are stored as passed, without the setters' trimming and Nothing-to-empty
	''' conversion, and Acres is not rounded here; RowID and the acres-planted id stay empty.
	''' </summary>
	Public Sub New(ByVal strAgriStabilityCommodityID As String,ByVal strAccountID As String,ByVal strFiscalYearID As String,ByVal decAcres As Decimal)
		MyBase.New
		mstrRowID = String.Empty
		mstrAgriStabilityAcresPlantedID = String.Empty
		mstrAgriStabilityCommodityID = String.Empty
		mstrAccountID = String.Empty
		mstrFiscalYearID = String.Empty
		mstrAgriStabilityCommodityID = strAgriStabilityCommodityID
		mstrAccountID = strAccountID
		mstrFiscalYearID = strFiscalYearID
		mdecAcres = decAcres
	End Sub

	Public Sub New()
		MyBase.New
		mstrRowID = String.Empty
		mstrAgriStabilityAcresPlantedID = String.Empty
		mstrAgriStabilityCommodityID = String.Empty
		mstrAccountID = String.Empty
		mstrFiscalYearID = String.Empty
	End Sub

	Public Function IsValidForInsert() As Boolean
		' UserCheck runs only after the field checks pass, so on this path its lookups receive ids
		' that passed the length checks; insert and update apply the same rules.
		If (IsValidForInsertUpdateGen = False) Then
			Return False
		End If
		If (UserCheck = False) Then
			Return False
		End If
		Return True
	End Function

	Public Function IsValidForUpdate() As Boolean
		If (IsValidForInsertUpdateGen = False) Then
			Return False
		End If
		If (UserCheck = False) Then
			Return False
		End If
		Return True
	End Function

	Public Function IsValidForDelete() As Boolean
		If (IsValidForDeleteGen = False) Then
			Return False
		End If
		Return True
	End Function

	Public Function UserCheck() As Boolean
		' Enforces two uniqueness rules: one row per account and fiscal year, and one row per
		' commodity and fiscal year, each checked only when the account or commodity is set.
		Dim lclsAcresPlanted As clsGXAgriStabilityAcresPlanted
		If (mstrAccountID <> String.Empty) Then
			lclsAcresPlanted = prvGXAgriStabilityAcresPlanted.GetByAccountIDFiscalYearID(mstrAccountID,mstrFiscalYearID)
			' A match whose RowID equals this object's RowID is this same row and is allowed. A
			' freshly constructed object has an empty RowID, so any stored match with a non-empty
			' RowID is a conflict.
			If ((lclsAcresPlanted Is Nothing = False) AndAlso (lclsAcresPlanted.RowID <> mstrRowID)) Then
				Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord,menmFields.AccountID,"AccountID, FiscalYearID","","")
				Return False
			End If
		End If
		If (mstrAgriStabilityCommodityID <> String.Empty) Then
			lclsAcresPlanted = prvGXAgriStabilityAcresPlanted.GetByAgriStabilityCommodityIDFiscalYearID(mstrAgriStabilityCommodityID,mstrFiscalYearID)
			If ((lclsAcresPlanted Is Nothing = False) AndAlso (lclsAcresPlanted.RowID <> mstrRowID)) Then
				Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord,menmFields.AgriStabilityCommodityID,"AgriStabilityCommodityID, FiscalYearID","","")
				Return False
			End If
		End If
		Return True
	End Function

End Class
End Namespace
