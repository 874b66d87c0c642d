' Holds one commodity, identified by a type, a description and an optional short code, and
' validates it before it is saved or removed. Field checks and a uniqueness lookup on type,
' description and code run in IsValidForInsertUpdateGen. Insert and update then repeat the
' uniqueness rule as a count in CheckTypeDescriptionAndCode. Deletion is refused while transaction
' details, planted acres or unharvested acres still reference the commodity, so those rows must be
' removed or repointed first. CodeDescriptionString formats the code and description for display.
Namespace AEDB
Class clsGXAgriStabilityCommodities
	Friend Enum menmFields As Integer
		RowID = 52
		AgriStabilityCommodityID = 53
		CommodityType = 54
		Description = 55
		AgriStabilityCode = 56
	End Enum
	Protected mstrRowID As String
	Public Property RowID As String
		Get
			Return mstrRowID
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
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
	''' <summary>
	''' Any Integer is accepted here; whether it names a known type is checked during validation
	''' against mgrGXStatic.
	''' </summary>
	Protected mintCommodityType As Integer
	Public Property CommodityType As Integer
		Get
			Return mintCommodityType
		End Get
		Set (ByVal Value As Integer)
			mintCommodityType = Value
		End Set
	End Property
	Protected mstrDescription As String
	''' <summary>
	''' Description must be 1 to 300 characters after the setter trims it, so a value of only spaces
	''' becomes empty and fails the minimum.
	''' </summary>
	Friend Const mcintDescriptionMinLength As Integer = 1
	Friend Const mcintDescriptionMaxLength As Integer = 300
	Public Property Description As String
		Get
			Return mstrDescription
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrDescription = String.Empty
			Else
				mstrDescription = Value.Trim
			End If
		End Set
	End Property
	Protected mstrAgriStabilityCode As String
	Friend Const mcintAgriStabilityCodeMinLength As Integer = 0
	''' <summary>
	''' The code may be empty and may hold up to 10 characters after trimming.
	''' </summary>
	Friend Const mcintAgriStabilityCodeMaxLength As Integer = 10
	Public Property AgriStabilityCode As String
		Get
			Return mstrAgriStabilityCode
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrAgriStabilityCode = String.Empty
			Else
				mstrAgriStabilityCode = Value.Trim
			End If
		End Set
	End Property

	Public Function IsValidForInsertUpdateGen() As Boolean
		Dim lclsSameDescriptionAndCode As clsGXAgriStabilityCommodities = Nothing
		If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.RowID,"RowID","","")
			Return False
		End If
		If ((Len(mstrAgriStabilityCommodityID) <> 0) And (Len(mstrAgriStabilityCommodityID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.AgriStabilityCommodityID,"AgriStabilityCommodityID","","")
			Return False
		End If
		' CommodityType must be registered under the AgriStabilityCommodityType static list; an
		' unlisted number fails with the enum-limits error.
		If (mgrGXStatic.StExists(mgrGXStatic.genmIStatic.AgriStabilityCommodityType,mintCommodityType) = False) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits,menmFields.CommodityType,"CommodityType","","")
			Return False
		End If
		If (Len(mstrDescription) > mcintDescriptionMaxLength) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField,menmFields.Description,"Description","","")
			Return False
		End If
		If (Len(mstrDescription) < mcintDescriptionMinLength) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField,menmFields.Description,"Description","","")
			Return False
		End If
		If (Len(mstrAgriStabilityCode) > mcintAgriStabilityCodeMaxLength) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField,menmFields.AgriStabilityCode,"AgriStabilityCode","","")
			Return False
		End If
		If (Len(mstrAgriStabilityCode) < mcintAgriStabilityCodeMinLength) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField,menmFields.AgriStabilityCode,"AgriStabilityCode","","")
			Return False
		End If
		' Looks up a row with the same type, description and code; a match with an equal RowID is
		' this row itself and is not a conflict.
		lclsSameDescriptionAndCode = prvGXAgriStabilityCommodities.GetByCommodityTypeDescriptionAgriStabilityCode(mintCommodityType,mstrDescription,mstrAgriStabilityCode)
		If ((lclsSameDescriptionAndCode Is Nothing = False) AndAlso (lclsSameDescriptionAndCode.RowID <> mstrRowID)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord,menmFields.CommodityType,"CommodityType, Description, AgriStabilityCode","","")
			Return False
		End If
		Return True
	End Function

	Protected Function IsValidForDeleteGen() As Boolean
		If (prvGXAgriStabilityCommodities.Exists(mstrAgriStabilityCommodityID) = False) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist,"","","")
			Return False
		End If
		' Reference checks run in this order: transaction details, planted acres, then unharvested
		' acres, and the first table with any referencing row is named in the error.
		If (prvGXTransactionDetails.CountByAgriStabilityCommodityID(mstrAgriStabilityCommodityID) > 0) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable,menmFields.AgriStabilityCommodityID,mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails),"","")
			Return False
		End If
		If (prvGXAgriStabilityAcresPlanted.CountByAgriStabilityCommodityID(mstrAgriStabilityCommodityID) > 0) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable,menmFields.AgriStabilityCommodityID,mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresPlanted),"","")
			Return False
		End If
		If (prvGXAgriStabilityAcresUnharvested.CountByAgriStabilityCommodityID(mstrAgriStabilityCommodityID) > 0) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable,menmFields.AgriStabilityCommodityID,mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresUnharvested),"","")
			Return False
		End If
		Return True
	End Function

	Public Function GetListKey() As String
		Return (mstrAgriStabilityCommodityID)
	End Function

	Public Function Clone() As clsGXAgriStabilityCommodities
		' Shallow copy of strings and an Integer, so changing the copy's properties does not
		' affect the original.
		Return Me.MemberwiseClone
	End Function

	''' <summary>
	''' Arguments are stored as passed, skipping the setters' trimming and Nothing-to-empty
	''' conversion.
	''' </summary>
	Public Sub New(ByVal intCommodityType As Integer,ByVal strDescription As String,ByVal strAgriStabilityCode As String)
		MyBase.New
		mstrRowID = String.Empty
		mstrAgriStabilityCommodityID = String.Empty
		mstrDescription = String.Empty
		mstrAgriStabilityCode = String.Empty
		mintCommodityType = intCommodityType
		mstrDescription = strDescription
		mstrAgriStabilityCode = strAgriStabilityCode
	End Sub

	''' <summary>A commodity with no AgriStability code (the Ontario perishables list).</summary>
	Public Sub New(ByVal intCommodityType As Integer, ByVal strDescription As String)
		' Delegates to the three-argument constructor, so all fields are initialized the same way;
		' the empty code passes the zero-minimum length check.
		Me.New(intCommodityType, strDescription, "")
	End Sub

	Public Sub New()
		MyBase.New
		mstrRowID = String.Empty
		mstrAgriStabilityCommodityID = String.Empty
		mstrDescription = String.Empty
		mstrAgriStabilityCode = String.Empty
	End Sub

	Public ReadOnly Property CodeDescriptionString As String
		Get
			' For example, code "123" with description "Corn" gives "123 - Corn", while an empty
			' code gives " - Corn".
			Return (AgriStabilityCode & (" - " & Description))
		End Get
	End Property

	Public Function IsValidForInsert() As Boolean
		If (IsValidForInsertUpdateGen = False) Then
			Return False
		End If
		' Insert and update both require the count-based uniqueness check to pass after the field
		' checks succeed.
		If (CheckTypeDescriptionAndCode = False) Then
			Return False
		End If
		Return True
	End Function

	Public Function IsValidForUpdate() As Boolean
		If (IsValidForInsertUpdateGen = False) Then
			Return False
		End If
		If (CheckTypeDescriptionAndCode = False) Then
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

	Private Function CheckTypeDescriptionAndCode() As Boolean
		Dim lintNum As Integer
		' With an empty AgriStabilityCommodityID every matching row counts; otherwise the row with
		' this id is excluded, so updating a row does not count itself. Any count above zero is
		' reported against the Description field.
		If (AgriStabilityCommodityID = String.Empty) Then
			lintNum = prvGXAgriStabilityCommodities.GetCountByTypeDescriptionAndCode(CommodityType,Description,AgriStabilityCode)
		Else
			lintNum = prvGXAgriStabilityCommodities.GetCountByTypeDescriptionAndCodeExcludeID(CommodityType,Description,AgriStabilityCode,AgriStabilityCommodityID)
		End If
		If (lintNum > 0) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord,menmFields.Description,"","","")
			Return False
		End If
		Return True
	End Function

End Class
End Namespace
