' Holds one bank reconciliation setting (a bank account reference, a date and a balance) and
' checks it before insert, update or delete. The setters clean their input: string keys are
' trimmed, Nothing becomes an empty string, and the balance is rounded to four decimal places.
' Insert and update run the same checks. Each check stops at the first rule that fails, records an
' error code and field number through glbError, and returns False. The checks look up the linked
' account through prvGXAccounts and other settings through prvGXBankRecSettings.
Namespace AEDB

Friend Class clsGXBankRecSettings

	Protected mstrRowID As String = String.Empty
	Protected mstrBankRecSettingID As String = String.Empty
	Protected mstrBankAccountID As String = String.Empty
	Protected mdtmBankDate As Date = Nothing
	Protected mdecBankBalance As Decimal
	Friend Const mcdecBankBalanceMinValue As Decimal = -99999999.99D
	Friend Const mcdecBankBalanceMaxValue As Decimal = 99999999.99D
	''' <summary>
	''' These values are the field numbers passed as the second argument to glbError.SetError during
	''' validation.
	''' </summary>
	Friend Enum menmFields
		RowID = 82
		BankRecSettingID = 83
		BankAccountID = 84
		BankDate = 85
		BankBalance = 86
	End Enum
	Public Property RowID As String
		Get
			Return mstrRowID
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
			End If
		End Set
	End Property
	Public Property BankRecSettingID As String
		Get
			Return mstrBankRecSettingID
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrBankRecSettingID = String.Empty
			Else
				mstrBankRecSettingID = Value.Trim
			End If
		End Set
	End Property
	Public Property BankAccountID As String
		Get
			Return mstrBankAccountID
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrBankAccountID = String.Empty
			Else
				mstrBankAccountID = Value.Trim
			End If
		End Set
	End Property
	Public Property BankDate As Date
		Get
			Return mdtmBankDate
		End Get
		Set (Value As Date)
			mdtmBankDate = Value
		End Set
	End Property
	Public Property BankBalance As Decimal
		Get
			Return mdecBankBalance
		End Get
		Set (Value As Decimal)
			' A value such as 12.345678 is stored as 12.3457; the constructor writes the field
			' directly and skips this rounding.
			mdecBankBalance = Math.Round(Value, 4)
		End Set
	End Property
	Public Function IsValidForInsertUpdateGen() As Boolean
	
		Dim objBankAccount As clsGXAccounts
		Dim objOtherBankRecSettings As clsGXBankRecSettings = Nothing
	
		' Each ID may be empty or exactly 36 characters long; any other length fails with code
		' 4754.
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			Call glbError.SetError(4754, 82, "RowID")
			Return False
		End If
	
		If (Len(mstrBankRecSettingID) <> 0) And (Len(mstrBankRecSettingID) <> 36) Then
			Call glbError.SetError(4754, 83, "BankRecSettingID")
			Return False
		End If
		
		If (Len(mstrBankAccountID) <> 0) And (Len(mstrBankAccountID) <> 36) Then
			Call glbError.SetError(4754, 84, "BankAccountID")
			Return False
		ElseIf mstrBankAccountID = String.Empty Then
			Call glbError.SetError(3033, 84, "BankAccountID")
			Return False
		End If

		objBankAccount = GetBankAccount()
		If objBankAccount Is Nothing Then
			Call glbError.SetError(3018, 84, "BankAccountID")
			Return False
		ElseIf InStr("BR", objBankAccount.TypeCode) = 0 Then
			Call glbError.SetError(4765, 84, "BankAccountID")
			Return False
		ElseIf Not objBankAccount.IsPostable Then
			Call glbError.SetError(4764, 84, "BankAccountID")
			Return False
		End If
	
		' A date that was never set holds the default of 1 January 0001, so it fails here with
		' 3362.
		If mdtmBankDate < New Date(1900, 1, 1) Then
			Call glbError.SetError(3362, 85, "BankDate")
			Return False
		End If
	
		' Both bounds are inclusive, so 99999999.99 passes and 100000000 fails; the bounds are
		' passed as text for the error message.
		If (mdecBankBalance < mcdecBankBalanceMinValue) Or (mdecBankBalance > mcdecBankBalanceMaxValue) Then
			glbError.SetError(4752, 86, "BankBalance", mcdecBankBalanceMinValue.ToString, mcdecBankBalanceMaxValue.ToString)
			Return False
		End If
	
		' Each bank account may have only one setting: a stored setting for the same account with
		' a different RowID is rejected with 4876.
		objOtherBankRecSettings = prvGXBankRecSettings.GetByBankAccountID(mstrBankAccountID)
		If (Not objOtherBankRecSettings Is Nothing) AndAlso (objOtherBankRecSettings.RowID <> mstrRowID) Then
			Call glbError.SetError(4876, 84, "BankAccountID")
			Return False
		End If
		
		Return True
	
	End Function
	Protected Function IsValidForDeleteGen() As Boolean
	
		' Deleting needs an existing record with this BankRecSettingID; otherwise 3017 is set with
		' no field number.
		If prvGXBankRecSettings.Exists(mstrBankRecSettingID) = False Then
			Call glbError.SetError(3017)
			Return False
		End If
		
		Return True
		
	End Function
	Public Function GetBankAccount() As clsGXAccounts
	
		' An empty ID returns Nothing without a lookup.
		If mstrBankAccountID = String.Empty Then
			Return Nothing
		Else
			Return prvGXAccounts.GetByKey(mstrBankAccountID)
		End If
		
	End Function
	Public Function GetListKey() As String
	
		Return mstrBankRecSettingID
		
	End Function
	Public Function Clone() As clsGXBankRecSettings
	
		' The copy is shallow, but every field is either a value type or an immutable string, so
		' the clone shares no changeable state.
		Return DirectCast(MemberwiseClone, clsGXBankRecSettings)
		
	End Function
	''' <summary>
	''' The values are stored as given, without the trimming or rounding that the property setters
	''' apply.
	''' </summary>
	Public Sub New(strBankAccountID As String, dtmBankDate As Date, decBankBalance As Decimal)
	
		mstrBankAccountID = strBankAccountID
		mdtmBankDate = dtmBankDate
		mdecBankBalance = decBankBalance
		
	End Sub
	Public Sub New()
	End Sub
	#Region "Functions that use more specific functions"
		Public Function IsValidForInsert() As Boolean
		
			If IsValidForInsertUpdateGen = False Then Return False
		
			Return True
			
		End Function
		Public Function IsValidForUpdate() As Boolean
		
			If IsValidForInsertUpdateGen = False Then Return False
		
			Return True
			
		End Function
		Public Function IsValidForDelete() As Boolean
		
			If IsValidForDeleteGen = False Then Return False
		
			Return True
			
		End Function
	#End Region
	#Region "Field copy routines"
		''' <summary>
		''' Only the balance and date are copied, through the setters, so the balance is rounded
		''' again; the ID fields keep their current values.
		''' </summary>
		Public Sub Copy(from As clsGXBankRecSettings)
		
			BankBalance = from.BankBalance
			BankDate = from.BankDate
		
		End Sub
	#End Region
End Class
End Namespace
