''' <summary>
''' Holds one import record that ties an FMPRO database, record type and FMPRO row to a transaction,
''' and validates it before insert, update or delete. Setters trim values and store Nothing as an
''' empty string. Insert and update run one shared chain of checks that stops at the first failure,
''' reports it through glbError.SetError and returns False; the last check loads the transaction
''' through GetTransaction. Delete only checks that a row exists for the database, record-type and
''' FMPRO-row key, which is also what GetListKey joins.
''' </summary>
Class clsGXFMPROImportRecords
	
	Protected mstrRowID As String
	Protected mstrFMPRODatabaseID As String
	Protected mstrFMPRORecordType As String
	Protected mstrFMPRORowID As String
	Protected mstrTransactionID As String
	
	Public Property RowID As String
		Get
			Return mstrRowID
		End Get
		
		Set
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
	
	Public Property FMPRORecordType As String
		Get
			Return mstrFMPRORecordType
		End Get
		
		Set
			If Value Is Nothing Then
				mstrFMPRORecordType = String.Empty
			Else
				mstrFMPRORecordType = Value.Trim
			End If
		End Set
	End Property
	
	Public Property FMPRORowID As String
		Get
			Return mstrFMPRORowID
		End Get
		
		Set
			If Value Is Nothing Then
				mstrFMPRORowID = String.Empty
			Else
				mstrFMPRORowID = Value.Trim
			End If
		End Set
	End Property
	
	Public Property TransactionID As String
		Get
			Return mstrTransactionID
		End Get
		
		Set
			If Value Is Nothing Then
				mstrTransactionID = String.Empty
			Else
				mstrTransactionID = Value.Trim
			End If
		End Set
	End Property
	
	Public Function IsValidForInsertUpdateGen() As Boolean
		
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
			Return False
		End If
		
		If (Len(mstrFMPRODatabaseID) <> 0) And (Len(mstrFMPRODatabaseID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.FMPRODatabaseID, "FMPRODatabaseID", "", "")
			Return False
		End If
		
		' The record type is checked against the same FMPRORecordType static list the account
		' settings use, and an empty value is still sent to StExists.
		If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.FMPRORecordType, mstrFMPRORecordType)) Then
			Call glbError.SetError(-1443298289, menmFields.FMPRORecordType, "FMPRORecordType", "", "")
			Return False
		End If
		
		If (Len(mstrFMPRORowID) <> 0) And (Len(mstrFMPRORowID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.FMPRORowID, "FMPRORowID", "", "")
			Return False
		End If
		
		If (Len(mstrTransactionID) <> 0) And (Len(mstrTransactionID) <> 36) Then
			Call glbError.SetError(-1175107497, menmFields.TransactionID, "TransactionID", "", "")
			Return False
		End If
		
		' The length test lets an empty TransactionID pass, so this test makes the transaction
		' required before any lookup runs.
		If mstrTransactionID = String.Empty Then
			Call glbError.SetError(1067296858, menmFields.TransactionID, "TransactionID", "", "")
			Return False
		End If
		
		Dim Transaction As clsGXTransactions
		Transaction = GetTransaction()
		' A non-empty ID for which prvGXTransactions.GetByKey returns Nothing is rejected. No
		' other properties of the transaction are checked.
		If Transaction Is Nothing Then
			Call glbError.SetError(888933933, menmFields.TransactionID, "TransactionID", "", "")
			Return False
		End If
		
		Return True
		
	End Function
	
	Protected Function IsValidForDeleteGen() As Boolean
		
		' RowID and TransactionID play no part here; only the database, record-type and FMPRO-row
		' key must match an existing row.
		If prvGXFMPROImportRecords.Exists(mstrFMPRODatabaseID, mstrFMPRORecordType, mstrFMPRORowID) = False Then
			Call glbError.SetError(-1498521962, "", "", "")
			Return False
		End If
		
		Return True
		
	End Function
	
	Public Function GetTransaction() As clsGXTransactions
		
		' An empty ID returns Nothing without calling the lookup, so callers must handle Nothing.
		If mstrTransactionID = String.Empty Then
			Return Nothing
		End If
		
		Return prvGXTransactions.GetByKey(mstrTransactionID)
		
	End Function
	
	Public Function GetListKey() As String
		
		Dim strKey As String
		
		' Database "A", type "T" and row "R" give "A,T,R".
		strKey = mstrFMPRODatabaseID & "," & mstrFMPRORecordType & "," & mstrFMPRORowID
		
		Return strKey
		
	End Function
	
	Public Function Clone() As clsGXFMPROImportRecords
		' MemberwiseClone copies the field references, and the fields are immutable strings, so
		' setting a property on the copy leaves the original unchanged.
		Return Me.MemberwiseClone
	End Function
	
	''' <summary>
	''' Fields assigned here skip the setters, so values stay untrimmed and Nothing is kept. The
	''' first assignment to mstrTransactionID is overwritten by the argument.
	''' </summary>
	Public Sub New(ByVal strFMPRORecordType As String, ByVal strTransactionID As String)
		mstrRowID = String.Empty
		mstrFMPRODatabaseID = String.Empty
		mstrFMPRORowID = String.Empty
		mstrTransactionID = String.Empty
		
		mstrFMPRORecordType = strFMPRORecordType
		mstrTransactionID = strTransactionID
	End Sub
	
	Public Sub New()
		mstrRowID = String.Empty
		mstrFMPRODatabaseID = String.Empty
		mstrFMPRORowID = String.Empty
		mstrTransactionID = String.Empty
		
	End Sub
	
	Public Function IsValidForInsert() As Boolean
		
		If IsValidForInsertUpdateGen() = False Then
			Return False
		End If
		
		Return True
		
	End Function
	
	''' <summary>
	''' Insert and update call the same chain, so any change to IsValidForInsertUpdateGen affects
	''' both.
	''' </summary>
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
	
	''' <summary>
	''' These numbers are passed to glbError.SetError to identify which field failed. They follow on
	''' from the account settings values, which end at 393.
	''' </summary>
	Friend Enum menmFields
		RowID = 394
		FMPRODatabaseID = 395
		FMPRORecordType = 396
		FMPRORowID = 397
		TransactionID = 398
	End Enum
	
End Class
