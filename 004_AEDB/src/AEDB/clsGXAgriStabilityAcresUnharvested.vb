' Holds the unharvested acres for one commodity in one fiscal year and validates the row before
' insert, update or delete. Both the commodity and the fiscal year are required and must resolve
' to existing records. Together they form the key used by GetListKey and by the delete existence
' check. Insert and update run only the shared field checks, with no separate uniqueness step.
Namespace AEDB
Class clsGXAgriStabilityAcresUnharvested
	Friend Enum menmFields As Integer
		RowID = 48
		AgriStabilityCommodityID = 49
		FiscalYearID = 50
		Acres = 51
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
			' Uses the same three-decimal to-even rounding as planted acres, so 2.4445 becomes
			' 2.444, which is then checked against the inclusive 0 to 100000 range below.
			mdecAcres = System.Math.Round(Value,3)
		End Set
	End Property

	''' <summary>
	''' Each key is checked for length, then presence, then lookup, so the lookup never sees an
	''' empty or malformed id; the first failure is recorded and ends the method.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.RowID,"RowID","","")
			Return False
		End If
		If ((Len(mstrAgriStabilityCommodityID) <> 0) And (Len(mstrAgriStabilityCommodityID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.AgriStabilityCommodityID,"AgriStabilityCommodityID","","")
			Return False
		End If
		' A commodity is required here, unlike planted acres, where it is optional.
		If (mstrAgriStabilityCommodityID = String.Empty) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired,menmFields.AgriStabilityCommodityID,"AgriStabilityCommodityID","","")
			Return False
		End If
		If (GetAgriStabilityCommodity() Is Nothing) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing,menmFields.AgriStabilityCommodityID,"AgriStabilityCommodityID","","")
			Return False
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
		If ((mdecAcres < mcdecAcresMinValue) Or (mdecAcres > mcdecAcresMaxValue)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid,menmFields.Acres,"Acres",mcdecAcresMinValue.ToString,mcdecAcresMaxValue.ToString)
			Return False
		End If
		Return True
	End Function

	Protected Function IsValidForDeleteGen() As Boolean
		' The row is located by its commodity and fiscal-year pair, not by RowID.
		If Not (prvGXAgriStabilityAcresUnharvested.Exists(mstrAgriStabilityCommodityID,mstrFiscalYearID)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist,"","","")
			Return False
		End If
		Return True
	End Function

	Public Function GetAgriStabilityCommodity() As clsGXAgriStabilityCommodities
		If (mstrAgriStabilityCommodityID = String.Empty) Then
			Return Nothing
		Else
			Return prvGXAgriStabilityCommodities.GetByKey(mstrAgriStabilityCommodityID)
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
		' Joins the two key parts with a comma: commodity id A and fiscal-year id B give "A,B",
		' and two empty ids give ",".
		Return ((mstrAgriStabilityCommodityID & ("," & mstrFiscalYearID)))
	End Function

	Public Function Clone() As clsGXAgriStabilityAcresUnharvested
		' Shallow copy; every field is a string or a Decimal, so edits to the copy do not reach
		' the original.
		Return Me.MemberwiseClone
	End Function

	''' <summary>
	''' Arguments bypass the setters, so they are not trimmed or rounded and Nothing is stored as
	''' given.
	''' </summary>
	Public Sub New(ByVal strAgriStabilityCommodityID As String,ByVal strFiscalYearID As String,ByVal decAcres As Decimal)
		MyBase.New
		mstrRowID = String.Empty
		mstrAgriStabilityCommodityID = String.Empty
		mstrFiscalYearID = String.Empty
		mstrAgriStabilityCommodityID = strAgriStabilityCommodityID
		mstrFiscalYearID = strFiscalYearID
		mdecAcres = decAcres
	End Sub

	Public Sub New()
		MyBase.New
		mstrRowID = String.Empty
		mstrAgriStabilityCommodityID = String.Empty
		mstrFiscalYearID = String.Empty
	End Sub

	''' <summary>
	''' Only the field checks apply on insert and update; this class does not test for duplicate
	''' commodity and year pairs.
	''' </summary>
	Public Function IsValidForInsert() As Boolean
		If (IsValidForInsertUpdateGen = False) Then
			Return False
		End If
		Return True
	End Function

	Public Function IsValidForUpdate() As Boolean
		If (IsValidForInsertUpdateGen = False) Then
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

End Class
End Namespace
