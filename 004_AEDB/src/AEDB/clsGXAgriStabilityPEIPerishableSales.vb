' Records a perishable sale for one transaction detail, tied to a fiscal year and a payment date,
' and validates it before insert, update or delete. The transaction detail id is both the list key
' and the value used to confirm existence before deletion. Both foreign keys are required and must
' resolve through their providers. Insert and update share the same checks.
Namespace AEDB
Class clsGXAgriStabilityPEIPerishableSales
	Friend Enum menmFields As Integer
		RowID = 57
		TransactionDetailID = 58
		FiscalYearID = 59
		PaymentDate = 60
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
	Protected mstrTransactionDetailID As String
	Public Property TransactionDetailID As String
		Get
			Return mstrTransactionDetailID
		End Get
		Set (ByVal Value As String)
			If Value Is Nothing Then
				mstrTransactionDetailID = String.Empty
			Else
				mstrTransactionDetailID = Value.Trim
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
	Protected mdtmPaymentDate As Date
	Public Property PaymentDate As Date
		Get
			Return mdtmPaymentDate
		End Get
		Set (ByVal Value As Date)
			' Stored without adjustment; the date floor is enforced only during validation.
			mdtmPaymentDate = value
		End Set
	End Property

	''' <summary>
	''' Each key is tested for length, then presence, then an existing record, and the first failure
	''' is recorded and returns False.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.RowID,"RowID","","")
			Return False
		End If
		If ((Len(mstrTransactionDetailID) <> 0) And (Len(mstrTransactionDetailID) <> 36)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid,menmFields.TransactionDetailID,"TransactionDetailID","","")
			Return False
		End If
		' A sale must point at a transaction detail; the lookup below treats a Nothing result as a
		' missing record.
		If (mstrTransactionDetailID = String.Empty) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired,menmFields.TransactionDetailID,"TransactionDetailID","","")
			Return False
		End If
		If (GetTransactionDetail() Is Nothing) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing,menmFields.TransactionDetailID,"TransactionDetailID","","")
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
		' A default Date is 1 January of year 1 and fails this floor, so PaymentDate must be set
		' before saving; 1 January 1900 at midnight itself passes.
		If (mdtmPaymentDate < New Date(1900, 1, 1)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow,menmFields.PaymentDate,"PaymentDate","","")
			Return False
		End If
		Return True
	End Function

	Protected Function IsValidForDeleteGen() As Boolean
		' Existence is checked by TransactionDetailID, matching GetListKey.
		If Not (prvGXAgriStabilityPEIPerishableSales.Exists(mstrTransactionDetailID)) Then
			Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist,"","","")
			Return False
		End If
		Return True
	End Function

	Public Function GetTransactionDetail() As clsGXTransactionDetails
		If (mstrTransactionDetailID = String.Empty) Then
			Return Nothing
		Else
			Return prvGXTransactionDetails.GetByKey(mstrTransactionDetailID)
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
		Return (mstrTransactionDetailID)
	End Function

	Public Function Clone() As clsGXAgriStabilityPEIPerishableSales
		' Shallow copy; the fields are strings and a Date, so edits to the copy leave the original
		' unchanged.
		Return Me.MemberwiseClone
	End Function

	''' <summary>
	''' Arguments are stored as given, skipping the setters' trimming and Nothing-to-empty
	''' conversion.
	''' </summary>
	Public Sub New(ByVal strTransactionDetailID As String,ByVal strFiscalYearID As String,ByVal dtmPaymentDate As Date)
		MyBase.New
		mstrRowID = String.Empty
		mstrTransactionDetailID = String.Empty
		mstrFiscalYearID = String.Empty
		mdtmPaymentDate = Nothing
		mstrTransactionDetailID = strTransactionDetailID
		mstrFiscalYearID = strFiscalYearID
		mdtmPaymentDate = dtmPaymentDate
	End Sub

	Public Sub New()
		MyBase.New
		mstrRowID = String.Empty
		mstrTransactionDetailID = String.Empty
		mstrFiscalYearID = String.Empty
		' Nothing assigns the default Date, which the 1900 floor in validation rejects until a
		' real payment date replaces it.
		mdtmPaymentDate = Nothing
	End Sub

	''' <summary>
	''' Insert and update apply identical checks, with no extra uniqueness step here.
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
