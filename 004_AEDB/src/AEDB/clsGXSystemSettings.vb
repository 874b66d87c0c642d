' Holds a system settings row (IDs, a version number, backup details, flags, accountant notes and
' a dividing date) and validates it before it is written or deleted. Two date fields use
' cndtEmptyDate as a "not set" marker. The Nullable properties translate that marker to and from
' Nothing, validation skips the 1900 check for it, and ApplicationMode reads it to choose the
' client mode. Insert and update first run the field checks in IsValidForInsertUpdateGen and then
' UserCheck, which tests the dividing date against the fiscal years. Delete only checks that the
' SystemSettingID exists, and every failure is reported through glbError with a False return.
Namespace AEDB
Friend Class clsGXSystemSettings
	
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
	'*   SystemSettingID 
	'*****************************************************************************
	Protected mstrSystemSettingID As String = String.Empty
	Public Property SystemSettingID() As String
	Get
		Return mstrSystemSettingID
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrSystemSettingID = String.Empty
		Else
			mstrSystemSettingID = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   DatabaseID 
	'*****************************************************************************
	Protected mstrDatabaseID As String = String.Empty
	Public Property DatabaseID() As String
	Get
		Return mstrDatabaseID
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrDatabaseID = String.Empty
		Else
			mstrDatabaseID = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   VersionNumber 
	'*****************************************************************************
	Protected mintVersionNumber As Integer
	''' <summary>
	''' The 0 to 99999999 range is enforced only in IsValidForInsertUpdateGen, not in this setter,
	''' so out-of-range values can be stored and are caught later.
	''' </summary>
	Public Property VersionNumber() As Integer
	Get
		Return mintVersionNumber
	End Get
	Set(ByVal Value As Integer)
		mintVersionNumber = Value
	End Set
	End Property
	
	Friend Const mcintVersionNumberMinValue As Integer = 0
	Friend Const mcintVersionNumberMaxValue As Integer = 99999999
	
	
	'*****************************************************************************
	'*   LastBackedUpTime 
	'*****************************************************************************
	Protected mdtmLastBackedUpTime As Date = Nothing
	''' <summary>
	''' Plain accessor that stores whatever date it is given, including cndtEmptyDate, which the
	''' validator and the Nullable property both treat as not set.
	''' </summary>
	Public Property LastBackedUpTime() As Date
	Get
		Return mdtmLastBackedUpTime
	End Get
	Set(ByVal Value As Date)
		mdtmLastBackedUpTime = Value
	End Set
	End Property
	
	
	
	''' <summary>
	''' Lets callers use a nullable date instead of comparing with the marker. For example, setting
	''' Nothing stores cndtEmptyDate, and reading then returns Nothing again; any other date passes
	''' through unchanged.
	''' </summary>
	Public Property LastBackedUpTimeNullable() As Date?
	Get
		If mdtmLastBackedUpTime = cndtEmptyDate Then
			Return Nothing
		Else
			Return mdtmLastBackedUpTime
		End If
	End Get
	Set(ByVal Value As Date?)
		If Value Is Nothing Then
			mdtmLastBackedUpTime = cndtEmptyDate
		Else
			mdtmLastBackedUpTime = CType(Value, Date)
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   LastBackedUpLocation 
	'*****************************************************************************
	Protected mstrLastBackedUpLocation As String = String.Empty
	''' <summary>
	''' Trimmed before storing, so the 300-character limit counts characters after leading and
	''' trailing spaces are removed.
	''' </summary>
	Public Property LastBackedUpLocation() As String
	Get
		Return mstrLastBackedUpLocation
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrLastBackedUpLocation = String.Empty
		Else
			mstrLastBackedUpLocation = Value.Trim
		End If
	End Set
	End Property
	
	Friend Const mcintLastBackedUpLocationMinLength As Integer = 0
	Friend Const mcintLastBackedUpLocationMaxLength As Integer = 300
	
	'*****************************************************************************
	'*   IsSample 
	'*****************************************************************************
	Protected mblnIsSample As Boolean
	Public Property IsSample() As Boolean
	Get
		Return mblnIsSample
	End Get
	Set(ByVal Value As Boolean)
		mblnIsSample = Value
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   AccountantNotes 
	'*****************************************************************************
	Protected mstrAccountantNotes As String = String.Empty
	Public Property AccountantNotes() As String
	Get
		Return mstrAccountantNotes
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrAccountantNotes = String.Empty
		Else
			mstrAccountantNotes = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   DividerDate 
	'*****************************************************************************
	Protected mdtmDividerDate As Date = Nothing
	''' <summary>
	''' Setting cndtEmptyDate here makes ApplicationMode return ClientDividingDateIsNotSet for a
	''' copy that is not an accountant copy, and makes UserCheck skip its fiscal-year test.
	''' </summary>
	Public Property DividerDate() As Date
	Get
		Return mdtmDividerDate
	End Get
	Set(ByVal Value As Date)
		mdtmDividerDate = Value
	End Set
	End Property
	
	
	
	Public Property DividerDateNullable() As Date?
	Get
		If mdtmDividerDate = cndtEmptyDate Then
			Return Nothing
		Else
			Return mdtmDividerDate
		End If
	End Get
	Set(ByVal Value As Date?)
		If Value Is Nothing Then
			mdtmDividerDate = cndtEmptyDate
		Else
			mdtmDividerDate = CType(Value, Date)
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   IsBetaVersion 
	'*****************************************************************************
	Protected mblnIsBetaVersion As Boolean
	Public Property IsBetaVersion() As Boolean
	Get
		Return mblnIsBetaVersion
	End Get
	Set(ByVal Value As Boolean)
		mblnIsBetaVersion = Value
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   IsAccountantCopy 
	'*****************************************************************************
	Protected mblnIsAccountantCopy As Boolean
	Public Property IsAccountantCopy() As Boolean
	Get
		Return mblnIsAccountantCopy
	End Get
	Set(ByVal Value As Boolean)
		mblnIsAccountantCopy = Value
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   AccountantCopyID 
	'*****************************************************************************
	Protected mstrAccountantCopyID As String = String.Empty
	''' <summary>
	''' Limited to at most 36 characters, but unlike the ID fields above it is not required to be
	''' either empty or exactly 36.
	''' </summary>
	Public Property AccountantCopyID() As String
	Get
		Return mstrAccountantCopyID
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrAccountantCopyID = String.Empty
		Else
			mstrAccountantCopyID = Value.Trim
		End If
	End Set
	End Property
	
	Friend Const mcintAccountantCopyIDMinLength As Integer = 0
	Friend Const mcintAccountantCopyIDMaxLength As Integer = 36
	
	#End Region
	
	#Region " Validation "
	
	''' <summary>
	''' Checks run in field order and stop at the first failure, so glbError holds only that one
	''' error when False comes back.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		
		
		' mcintAccountantCopyIDMaxLength is 36, so each ID here must be empty or exactly 36
		' characters, the same rule the other classes write as a literal 36.
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> mcintAccountantCopyIDMaxLength) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSystemSettings.menmFields.RowID, "RowID")
			Return False
		End If
		
		If (Len(mstrSystemSettingID) <> 0) And (Len(mstrSystemSettingID) <> mcintAccountantCopyIDMaxLength) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSystemSettings.menmFields.SystemSettingID, "SystemSettingID")
			Return False
		End If
		
		If (Len(mstrDatabaseID) <> 0) And (Len(mstrDatabaseID) <> mcintAccountantCopyIDMaxLength) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSystemSettings.menmFields.DatabaseID, "DatabaseID")
			Return False
		End If
		
		' The bounds are passed as text so the message can show the allowed range. For example, -1
		' or 100000000 fails, while 0 and 99999999 pass.
		If mintVersionNumber < 0 Or mintVersionNumber > mcintVersionNumberMaxValue Then
			Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXSystemSettings.menmFields.VersionNumber, "VersionNumber", CStr(0), CStr(mcintVersionNumberMaxValue))
			Return False
		End If
		
		' The cndtEmptyDate marker means "not set" and is exempt; any other value must be on or
		' after 1/1/1900.
		If mdtmLastBackedUpTime <> cndtEmptyDate Then
			If mdtmLastBackedUpTime < #1/1/1900# Then
				Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXSystemSettings.menmFields.LastBackedUpTime, "LastBackedUpTime")
				Return False
			End If
		End If
		
		' Length is measured as stored: setter values were trimmed, but values given to the
		' constructor with arguments were not.
		If Len(mstrLastBackedUpLocation) > mcintLastBackedUpLocationMaxLength Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXSystemSettings.menmFields.LastBackedUpLocation, "LastBackedUpLocation")
			Return False
		End If
		If Len(mstrLastBackedUpLocation) < 0 Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXSystemSettings.menmFields.LastBackedUpLocation, "LastBackedUpLocation")
			Return False
		End If
		
		' DividerDate gets the same not-set exemption as LastBackedUpTime before its 1900 check.
		If mdtmDividerDate <> cndtEmptyDate Then
			If mdtmDividerDate < #1/1/1900# Then
				Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXSystemSettings.menmFields.DividerDate, "DividerDate")
				Return False
			End If
		End If
		
		
		If Len(mstrAccountantCopyID) > mcintAccountantCopyIDMaxLength Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXSystemSettings.menmFields.AccountantCopyID, "AccountantCopyID")
			Return False
		End If
		If Len(mstrAccountantCopyID) < 0 Then
			Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXSystemSettings.menmFields.AccountantCopyID, "AccountantCopyID")
			Return False
		End If
		
		Return True
	End Function
	
	''' <summary>
	''' Delete needs only that a row with this SystemSettingID exists; no other table is consulted.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
		
		If prvGXSystemSettings.Exists(mstrSystemSettingID) = False Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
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
		RowID = 641
		SystemSettingID = 642
		DatabaseID = 643
		VersionNumber = 644
		LastBackedUpTime = 645
		LastBackedUpLocation = 646
		IsSample = 647
		AccountantNotes = 648
		DividerDate = 649
		IsBetaVersion = 650
		IsAccountantCopy = 651
		AccountantCopyID = 652
	End Enum
	
	''' <summary>
	''' Keyed by SystemSettingID, not RowID.
	''' </summary>
	Public Function GetListKey() As String
		Return mstrSystemSettingID
	End Function
	
	''' <summary>
	''' The copy is shallow, but every field is a value type or a string, so changing the clone
	''' through its setters leaves the original as it was.
	''' </summary>
	Public Function Clone() As clsGXSystemSettings
		Return DirectCast(Me.MemberwiseClone, clsGXSystemSettings)
	End Function
	
	''' <summary>
	''' Stores arguments directly, without the setters' trimming or Nothing-to-empty conversion;
	''' RowID, SystemSettingID and DatabaseID stay empty.
	''' </summary>
	Public Sub New(ByVal intVersionNumber As Integer, ByVal dtmLastBackedUpTime As Date, ByVal strLastBackedUpLocation As String, ByVal blnIsSample As Boolean, ByVal strAccountantNotes As String, ByVal dtmDividerDate As Date, ByVal blnIsBetaVersion As Boolean, ByVal blnIsAccountantCopy As Boolean, ByVal strAccountantCopyID As String)
		mintVersionNumber = intVersionNumber
		mdtmLastBackedUpTime = dtmLastBackedUpTime
		mstrLastBackedUpLocation = strLastBackedUpLocation
		mblnIsSample = blnIsSample
		mstrAccountantNotes = strAccountantNotes
		mdtmDividerDate = dtmDividerDate
		mblnIsBetaVersion = blnIsBetaVersion
		mblnIsAccountantCopy = blnIsAccountantCopy
		mstrAccountantCopyID = strAccountantCopyID
	End Sub
	
	Public Sub New()
	End Sub
	
	''' <summary>
	''' An accountant copy wins over the dividing date, so an accountant copy with a dividing date
	''' set still reports Accountant. Otherwise the mode depends only on whether DividerDate equals
	''' the cndtEmptyDate marker.
	''' </summary>
	Public ReadOnly Property ApplicationMode() As mgrGXStatic.genmApplicationMode
	Get
			If IsAccountantCopy Then
				Return mgrGXStatic.genmApplicationMode.Accountant

			ElseIf DividerDate = cndtEmptyDate Then
				Return mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet

			Else
				Return mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
			End If
	End Get
	End Property
	
	''' <summary>
	''' Field checks run first, so UserCheck only sees values that already passed them.
	''' </summary>
	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen() Then
			Return False
		End If
		If Not UserCheck() Then
			Return False
		End If
		Return True
	End Function
	
	Public Function IsValidForUpdate() As Boolean
		If Not IsValidForInsertUpdateGen() Then
			Return False
		End If
		If Not UserCheck() Then
			Return False
		End If
		Return True
	End Function
	
	''' <summary>
	''' Delete does not run UserCheck; only the existence check applies.
	''' </summary>
	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then
			Return False
		End If
		Return True
	End Function
	
	''' <summary>
	''' Only a set dividing date is tested, and it must fall within some fiscal year, historical
	''' years included. This method calls SetError nowhere itself; a False comes straight from the
	''' fiscal-year call.
	''' </summary>
	Private Function UserCheck() As Boolean
		If DividerDate <> cndtEmptyDate Then
			If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(DividerDate, True) Then Return False
		End If
		Return True
	End Function

	#End Region
	
End Class
End Namespace
