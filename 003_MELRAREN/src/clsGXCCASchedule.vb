''' <summary>
''' Holds one CCA schedule record as trimmed strings and decides whether it may be inserted, updated
''' or deleted, reporting the first failure through glbError and returning False. IsValidForInsert
''' and IsValidForUpdate first run the generic field checks, which look up both linked accounts
''' through prvGXAccounts, and then the class-number rules, which ask prvGXCCASchedule for
''' duplicates. IsValidForDelete checks that the record exists in prvGXCCASchedule and that no
''' capital assets or schedule years refer to it. Instances sort by a zero-padded form of
''' ClassNumber, so numeric class numbers order by value rather than by text.
''' </summary>
Friend Class clsGXCCASchedule
	Implements IComparable

	' Variables that hold data fields.
	Protected mstrRowID As String = String.Empty
	Protected mstrCCAScheduleID As String = String.Empty
	Protected mstrClassNumber As String = String.Empty
	Protected mstrBookValueAccountID As String = String.Empty
	Protected mstrAccumulatedDepreciationAccountID As String = String.Empty

	' Constants for min/max lengths.
	Friend Const mcintClassNumberMinLength As Integer = 1
	Friend Const mcintClassNumberMaxLength As Integer = 4

	' Available to other classes and to forms
	' RowID
	Public Property RowID() As String
		Get
			Return mstrRowID
		End Get
		Set(ByVal Value As String)
			' Nothing is stored as an empty string and other values are trimmed, so the fields are
			' never Nothing and the length checks in IsValidForInsertUpdateGen measure the text
			' without surrounding spaces.
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
			End If
		End Set
	End Property

	' CCAScheduleID
	Public Property CCAScheduleID() As String
		Get
			Return mstrCCAScheduleID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrCCAScheduleID = String.Empty
			Else
				mstrCCAScheduleID = Value.Trim
			End If
		End Set
	End Property

	' ClassNumber
	Public Property ClassNumber() As String
		Get
			Return mstrClassNumber
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrClassNumber = String.Empty
			Else
				mstrClassNumber = Value.Trim
			End If
		End Set
	End Property

	' BookValueAccountID
	Public Property BookValueAccountID() As String
		Get
			Return mstrBookValueAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrBookValueAccountID = String.Empty
			Else
				mstrBookValueAccountID = Value.Trim
			End If
		End Set
	End Property

	' AccumulatedDepreciationAccountID
	Public Property AccumulatedDepreciationAccountID() As String
		Get
			Return mstrAccumulatedDepreciationAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrAccumulatedDepreciationAccountID = String.Empty
			Else
				mstrAccumulatedDepreciationAccountID = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' Checks run in a fixed order and stop at the first failure, leaving the code and field in
	''' glbError. Each ID may be empty or exactly glbConstants.cintGUIDLength characters long. The two account
	''' IDs are then also required.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean

		' Exit with True if all tests pass.

		' Test RowID.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> glbConstants.cintGUIDLength Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
			Return False
		End If

		' Test CCAScheduleID.
		If Len(mstrCCAScheduleID) <> 0 And Len(mstrCCAScheduleID) <> glbConstants.cintGUIDLength Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CCAScheduleID, "CCAScheduleID")
			Return False
		End If

		' Test ClassNumber.
		If Len(mstrClassNumber) > mcintClassNumberMaxLength Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ClassNumber, "ClassNumber")
			Return False
		End If
		If Len(mstrClassNumber) < mcintClassNumberMinLength Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ClassNumber, "ClassNumber")
			Return False
		End If

		' Test BookValueAccountID.
		If Len(mstrBookValueAccountID) <> 0 And Len(mstrBookValueAccountID) <> glbConstants.cintGUIDLength Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.BookValueAccountID, "BookValueAccountID")
			Return False
		End If
		' An empty ID passes the length test above, so this separate check is what makes the book
		' value account mandatory.
		If mstrBookValueAccountID = String.Empty Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.BookValueAccountID, "BookValueAccountID")
			Return False
		End If
		' Test subordinate object.
		Dim objAccount As clsGXAccounts = GetBookValueAccount()
		If objAccount Is Nothing Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.BookValueAccountID, "BookValueAccountID")
			Return False
		End If
		' Test type.
		If Not (InStr("C", objAccount.TypeCode) > 0) Then
			glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.BookValueAccountID, "BookValueAccountID")
			Return False
		End If
		' Test postable
		If objAccount.IsPostable = False Then
			glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.BookValueAccountID, "BookValueAccountID")
			Return False
		End If

		' Test AccumulatedDepreciationAccountID.
		If Len(mstrAccumulatedDepreciationAccountID) <> 0 And Len(mstrAccumulatedDepreciationAccountID) <> glbConstants.cintGUIDLength Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
			Return False
		End If
		If mstrAccumulatedDepreciationAccountID = String.Empty Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
			Return False
		End If
		' Test subordinate object.
		Dim objAccountAccumulatedDepreciationAccount As clsGXAccounts = GetAccumulatedDepreciationAccount()
		If objAccountAccumulatedDepreciationAccount Is Nothing Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
			Return False
		End If
		' Test type.
		If Not (InStr("C", objAccountAccumulatedDepreciationAccount.TypeCode) > 0) Then
			glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
			Return False
		End If
		' Test postable
		If objAccountAccumulatedDepreciationAccount.IsPostable = False Then
			glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
			Return False
		End If

		' Exit with True if all tests pass.
		Return True

	End Function

	''' <summary>
	''' Existence is tested first, so a missing record reports RecordToDeleteDoesNotExist rather
	''' than a dependency error; each dependency failure passes the description of the referring
	''' table as its message argument.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean

		' Test whether object exists.
		If Not prvGXCCASchedule.Exists(mstrCCAScheduleID) Then
			glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
			Return False
		End If

		' Test dependencies on CapitalAssets.
		If prvGXCapitalAssets.CountByCCAScheduleID(mstrCCAScheduleID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CCAScheduleID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CapitalAssets))
			Return False
		End If

		' Test dependencies on CCAScheduleYears.
		If prvGXCCAScheduleYears.CountByCCAScheduleID(mstrCCAScheduleID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CCAScheduleID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCAScheduleYears))
			Return False
		End If

		' Exit with True if all tests pass.
		Return True

	End Function

	''' <summary>
	''' Returns Nothing without a lookup when the ID is empty; otherwise returns whatever
	''' prvGXAccounts.GetByKey yields for the ID.
	''' </summary>
	Public Function GetBookValueAccount() As clsGXAccounts
		If mstrBookValueAccountID = String.Empty Then
			Return Nothing
		End If
		Return prvGXAccounts.GetByKey(mstrBookValueAccountID)
	End Function

	Public Function GetAccumulatedDepreciationAccount() As clsGXAccounts
		If mstrAccumulatedDepreciationAccountID = String.Empty Then
			Return Nothing
		End If
		Return prvGXAccounts.GetByKey(mstrAccumulatedDepreciationAccountID)
	End Function

	Public Function GetListKey() As String

		' Returns the object key
		Return mstrCCAScheduleID

	End Function

	''' <summary>
	''' MemberwiseClone copies each field, and all fields are strings, so assigning a property on
	''' the copy leaves the original unchanged.
	''' </summary>
	Public Function Clone() As clsGXCCASchedule

		' Returns a copy of this instance.
		Return DirectCast(Me.MemberwiseClone, clsGXCCASchedule)

	End Function

	''' <summary>
	''' Values are assigned straight to the fields, so the Nothing-to-empty and trimming rules of
	''' the property setters do not apply to them.
	''' </summary>
	Public Sub New(strClassNumber As String, _
			strBookValueAccountID As String, _
			strAccumulatedDepreciationAccountID As String)

		' Create object with mandatory properties.
		mstrClassNumber = strClassNumber
		mstrBookValueAccountID = strBookValueAccountID
		mstrAccumulatedDepreciationAccountID = strAccumulatedDepreciationAccountID

	End Sub

	Public Sub New()

		' Create object with default values.

	End Sub

	''' <summary>
	''' Numeric class numbers are padded to four integer digits and one decimal: "8" becomes
	''' "0008.0" and "10.1" becomes "0010.1", so as text "8" sorts before "10.1"; text that does not
	''' parse as a decimal is returned unchanged.
	''' </summary>
	Public ReadOnly Property ClassNumberSort() As String
		Get
			Dim decClassNumber As Decimal
			If Decimal.TryParse(mstrClassNumber, decClassNumber) Then
				Return Format(decClassNumber, "0000.0")
			End If
			Return mstrClassNumber
		End Get
	End Property

	''' <summary>
	''' blnTenPointOne demands the exact trimmed text "10.1" when True and forbids it when False, so
	''' "10.10" never counts as that class.
	''' </summary>
	Private Function IsValidForInsertUpdate(blnTenPointOne As Boolean) As Boolean

		If blnTenPointOne Then
			If mstrClassNumber <> "10.1" Then
				glbError.SetError(utlMsgBase.CapitalAssets.ErCCAClassno, menmFields.ClassNumber)
				Return False
			End If
		Else
			If mstrClassNumber = "10.1" Then
				glbError.SetError(utlMsgBase.CapitalAssets.ErCCANo101Class, menmFields.ClassNumber)
				Return False
			End If
		End If

		' Duplicate class numbers are rejected except for "10.1", which may appear on more than
		' one schedule; the current CCAScheduleID is passed as the ID to exclude from the count.
		If mstrClassNumber <> "10.1" Then
			If prvGXCCASchedule.CountByClassNumberExcludeID(mstrClassNumber, mstrCCAScheduleID) > 0 Then
				glbError.SetError(utlMsgBase.CapitalAssets.ErCCAClassdup, menmFields.ClassNumber)
				Return False
			End If
		End If

		Return True

	End Function

	''' <summary>
	''' Generic field checks run before the class rules, so glbError holds the first failure found;
	''' IsValidForUpdate applies the identical sequence.
	''' </summary>
	Public Function IsValidForInsert(blnTenPointOne As Boolean) As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		If Not IsValidForInsertUpdate(blnTenPointOne) Then Return False
		Return True
	End Function

	Public Function IsValidForUpdate(blnTenPointOne As Boolean) As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		If Not IsValidForInsertUpdate(blnTenPointOne) Then Return False
		Return True
	End Function

	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then Return False
		Return True
	End Function

	''' <summary>
	''' Members after RowID count up from 209, giving CCAScheduleID 210 through
	''' AccumulatedDepreciationAccountID 213; these values are passed to glbError.SetError to
	''' identify the failing field.
	''' </summary>
	Friend Enum menmFields
		' Enumerates the object fields.
		RowID = 209
		CCAScheduleID
		ClassNumber
		BookValueAccountID
		AccumulatedDepreciationAccountID
	End Enum

	''' <summary>
	''' Any argument that is not a clsGXCCASchedule, including Nothing, raises ArgumentException;
	''' otherwise the two ClassNumberSort strings are compared.
	''' </summary>
	Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
		Dim objCCASchedule As clsGXCCASchedule = TryCast(obj, clsGXCCASchedule)
		If objCCASchedule Is Nothing Then
			Throw New ArgumentException("Object is not clsGXCCASchedule")
		End If

		Return ClassNumberSort.CompareTo(objCCASchedule.ClassNumberSort)
	End Function

End Class
