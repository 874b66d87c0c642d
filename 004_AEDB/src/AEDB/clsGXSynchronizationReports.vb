' Holds one synchronization report row (two ID strings, a byte payload and a creation date) and
' checks it before it is written or deleted. The property setters trim strings and turn Nothing
' into an empty string, but the constructor with arguments stores its values as given. Insert and
' update share the same field checks. Delete only asks prvGXSynchronizationReports whether the
' SynchronizationReportID exists. Each failure is recorded on glbError before False is returned,
' so callers read the reason there.
Namespace AEDB
Friend Class clsGXSynchronizationReports
	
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
	'*   SynchronizationReportID 
	'*****************************************************************************
	Protected mstrSynchronizationReportID As String = String.Empty
	Public Property SynchronizationReportID() As String
	Get
		Return mstrSynchronizationReportID
	End Get
	Set(ByVal Value As String)
		If Value Is Nothing Then
			mstrSynchronizationReportID = String.Empty
		Else
			mstrSynchronizationReportID = Value.Trim
		End If
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   ReportData 
	'*****************************************************************************
	Protected mbytReportData() As Byte
	''' <summary>
	''' The array is stored and returned by reference, so changes a caller makes to it after setting
	''' or getting it are seen by this object too.
	''' </summary>
	Public Property ReportData() As Byte()
	Get
		Return mbytReportData
	End Get
	Set(ByVal Value() As Byte)
		mbytReportData = Value
	End Set
	End Property
	
	
	
	'*****************************************************************************
	'*   DateCreated 
	'*****************************************************************************
	Protected mdtmDateCreated As Date = Nothing
	''' <summary>
	''' Starts as Nothing, which for a Date is 1/1/0001, so a report built with the empty
	''' constructor fails the 1900 check in IsValidForInsertUpdateGen until a date is set.
	''' </summary>
	Public Property DateCreated() As Date
	Get
		Return mdtmDateCreated
	End Get
	Set(ByVal Value As Date)
		mdtmDateCreated = Value
	End Set
	End Property
	
	
	
	#End Region
	
	#Region " Validation "
	
	Public Function IsValidForInsertUpdateGen() As Boolean
		
		
		' Only length is checked. An empty ID passes, and any 36-character value passes whatever
		' its characters; 36 is the length of a hyphenated GUID string. For example, a
		' 32-character ID without hyphens fails with GuidValueInvalid.
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSynchronizationReports.menmFields.RowID, "RowID")
			Return False
		End If
		
		If (Len(mstrSynchronizationReportID) <> 0) And (Len(mstrSynchronizationReportID) <> 36) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSynchronizationReports.menmFields.SynchronizationReportID, "SynchronizationReportID")
			Return False
		End If
		
		
		' Unlike the system settings dates, there is no not-set exemption here, so DateCreated
		' must always hold a date on or after 1/1/1900.
		If mdtmDateCreated < #1/1/1900# Then
			Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXSynchronizationReports.menmFields.DateCreated, "DateCreated")
			Return False
		End If
		
		Return True
	End Function
	
	Protected Function IsValidForDeleteGen() As Boolean
		
		If prvGXSynchronizationReports.Exists(mstrSynchronizationReportID) = False Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
			Return False
		End If
		
		Return True
	End Function
	
	#End Region
	
	#Region " Record Methods "
	
	''' <summary>
	''' Field codes passed to glbError.SetError so a caller can tell which field failed; their
	''' values do not overlap those of the other classes in this document.
	''' </summary>
	Friend Enum menmFields
		RowID = 637
		SynchronizationReportID = 638
		ReportData = 639
		DateCreated = 640
	End Enum
	
	''' <summary>
	''' Keyed by SynchronizationReportID, not RowID.
	''' </summary>
	Public Function GetListKey() As String
		Return mstrSynchronizationReportID
	End Function
	
	''' <summary>
	''' MemberwiseClone is shallow, so the clone shares the same ReportData array as the original.
	''' </summary>
	Public Function Clone() As clsGXSynchronizationReports
		Return DirectCast(Me.MemberwiseClone, clsGXSynchronizationReports)
	End Function
	
	''' <summary>
	''' Fields are set directly, bypassing the setters; RowID and SynchronizationReportID stay
	''' empty.
	''' </summary>
	Public Sub New(ByVal bytReportData() As Byte, ByVal dtmDateCreated As Date)
		mbytReportData = bytReportData
		mdtmDateCreated = dtmDateCreated
	End Sub
	
	Public Sub New()
	End Sub
	
	''' <summary>
	''' Insert and update run the same checks, and neither adds anything beyond
	''' IsValidForInsertUpdateGen.
	''' </summary>
	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen() Then
			Return False
		End If
		Return True
	End Function
	
	Public Function IsValidForUpdate() As Boolean
		If Not IsValidForInsertUpdateGen() Then
			Return False
		End If
		Return True
	End Function
	
	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then
			Return False
		End If
		Return True
	End Function
	
	#End Region
	
End Class
End Namespace
