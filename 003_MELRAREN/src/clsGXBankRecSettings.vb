''' <summary>
''' Holds one bank reconciliation setting (bank account, starting date, opening balance) and checks
''' it before insert, update or delete. Setters trim strings, turn Nothing into an empty string and
''' round the balance to four places. IsValidForInsert and IsValidForUpdate both run
''' IsValidForInsertUpdateGen, which stops at the first failing rule and reports it through SetError
''' with a menmFields value. That check looks up the account through GetBankAccount and existing
''' settings through prvGXBankRecSettings. IsValidForDelete only checks that a setting with this
''' BankRecSettingID exists.
''' </summary>
Friend Class clsGXBankRecSettings
	Inherits Object

#Region " Base Class Support "

	Protected mstrRowID As String = String.Empty

	Protected mstrBankRecSettingID As String = String.Empty

	Protected mstrBankAccountID As String = String.Empty

	''' <summary>
	''' Nothing for a Date is 1 January of year 1, so a new object fails the 1900 check until a date
	''' is set.
	''' </summary>
	Protected mdtmBankDate As Date = Nothing 'Starting date for bank reconciliation

	Protected mdecBankBalance As Decimal

#End Region

#Region " Base Class Properties "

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

	Public Property BankRecSettingID() As String
		Get
			Return mstrBankRecSettingID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrBankRecSettingID = String.Empty
			Else
				mstrBankRecSettingID = Value.Trim
			End If
		End Set
	End Property

	Public Property BankAccountID() As String
		Get
			Return mstrBankAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrBankAccountID = String.Empty
			Else
				mstrBankAccountID = Value.Trim
			End If
		End Set
	End Property

	Public Property BankDate() As Date
		Get
			Return mdtmBankDate
		End Get
		Set(ByVal Value As Date)
			mdtmBankDate = Value
		End Set
	End Property

	Public Property BankBalance() As Decimal
		Get
			Return mdecBankBalance
		End Get
		Set(ByVal Value As Decimal)
			' Math.Round uses banker's rounding by default, so 1.23456 becomes 1.2346.
			mdecBankBalance = Math.Round(Value, 4)
		End Set
	End Property

#End Region

#Region " field Enumeration "

	Friend Enum menmFields

		RowID = 78
		BankRecSettingID = 79
		BankAccountID = 80
		BankDate = 81
		BankBalance = 82

	End Enum

#End Region

#Region " Validation Support "

#Region " Constants "

	Friend Const mcdecBankBalanceMinValue As [Decimal] = -99999999.99

	Friend Const mcdecBankBalanceMaxValue As [Decimal] = 99999999.99

#End Region

#Region " Member Functions "

	Public Function IsValidForInsertUpdateGen() As Boolean

		Dim objSearch As clsGXBankRecSettings = Nothing 'Used when calling object class functions

		' IDs may be empty or exactly 36 characters long, so a 10-character ID fails here.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			SetError(-1175107497, clsGXBankRecSettings.menmFields.RowID, "RowID", "", "")
			Return False
		End If

		If Len(mstrBankRecSettingID) <> 0 And Len(mstrBankRecSettingID) <> 36 Then
			SetError(-1175107497, clsGXBankRecSettings.menmFields.BankRecSettingID, "BankRecSettingID", "", "")
			Return False
		End If


		If Len(mstrBankAccountID) <> 0 And Len(mstrBankAccountID) <> 36 Then
			SetError(-1175107497, clsGXBankRecSettings.menmFields.BankAccountID, "BankAccountID", "", "")
			Return False
		ElseIf mstrBankAccountID = String.Empty Then
			SetError(1067296858, clsGXBankRecSettings.menmFields.BankAccountID, "BankAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = Me.GetBankAccount

			If objAccounts Is Nothing Then
				SetError(888933933, clsGXBankRecSettings.menmFields.BankAccountID, "BankAccountID", "", "")
				Return False
			End If

			' InStr looks for TypeCode inside "BR", so "B" (position 1) and "R" (position 2) pass,
			' while "C" returns 0 and fails.
			If InStr("BR", objAccounts.TypeCode) = 0 Then
				SetError(1296435713, clsGXBankRecSettings.menmFields.BankAccountID, "BankAccountID", "", "")
				Return False
			End If

			If Not objAccounts.IsPostable() Then
				SetError(7373719, clsGXBankRecSettings.menmFields.BankAccountID, "BankAccountID", "", "")
				Return False
			End If

		End If

		If mdtmBankDate < New Date(1900, 1, 1) Then
			SetError(-336118012, clsGXBankRecSettings.menmFields.BankDate, "BankDate", "", "")
			Return False
		End If

		If mdecBankBalance < clsGXBankRecSettings.mcdecBankBalanceMinValue Or mdecBankBalance > clsGXBankRecSettings.mcdecBankBalanceMaxValue Then
			SetError(-272612277, clsGXBankRecSettings.menmFields.BankBalance, "BankBalance", clsGXBankRecSettings.mcdecBankBalanceMinValue.ToString, clsGXBankRecSettings.mcdecBankBalanceMaxValue.ToString)
			Return False
		ElseIf utlCmn.CheckDecimals(mdecBankBalance, 2) = False Then
			SetError(112174595, clsGXBankRecSettings.menmFields.BankBalance, "BankBalance", "2")
			Return False
		End If


		' Only one setting may exist per bank account. A match passes only when it is this same
		' row, as when an update saves its own record again.
		objSearch = prvGXBankRecSettings.GetByBankAccountID(mstrBankAccountID)

		If Not objSearch Is Nothing Then

			If objSearch.RowID <> mstrRowID Then
				SetError(591887139, clsGXBankRecSettings.menmFields.BankAccountID, "BankAccountID", "", "")
				Return False
			End If

		End If

		Return True

	End Function

	Protected Function IsValidForDeleteGen() As Boolean

		' Delete is checked by BankRecSettingID, while the uniqueness check above compares RowID.
		If prvGXBankRecSettings.Exists(mstrBankRecSettingID) <> True Then
			SetError(-1498521962, "", "", "")
			Return False
		End If

		Return True

	End Function

#End Region

#End Region

#Region " foreign table access "

	Public Function GetBankAccount() As clsGXAccounts

		' An empty ID returns Nothing without a lookup, which the validator reports as a missing
		' account.
		If mstrBankAccountID = String.Empty Then Return Nothing
		Return prvGXAccounts.GetByKey(mstrBankAccountID)

	End Function

#End Region

#Region " Implementation of prmIListable "

	Public Function GetListKey() As String

		Return mstrBankRecSettingID

	End Function

	Public Function Clone() As clsGXBankRecSettings

		' The clone gets all five fields, and the string, Date and Decimal values need no deeper
		' copy.
		Return DirectCast(MemberwiseClone(), clsGXBankRecSettings)

	End Function

#End Region

#Region " Construction / Destruction / Initialisation "

	Public Sub New(ByVal strBankAccountID As String, _
	 ByVal dtmBankDate As Date, _
	 ByVal decBankBalance As Decimal)
		MyBase.New()

		' Fields are assigned directly, so the trimming, Nothing handling and rounding done by the
		' setters do not happen here.
		mstrBankAccountID = strBankAccountID
		mdtmBankDate = dtmBankDate
		mdecBankBalance = decBankBalance

	End Sub

	Public Sub New()
		MyBase.New()

	End Sub

#End Region

	Public Function IsValidForInsert() As Boolean

		If Not IsValidForInsertUpdateGen() Then Return False

		Return True

	End Function

	Public Function IsValidForUpdate() As Boolean

		Return IsValidForInsertUpdateGen()

	End Function

	Public Function IsValidForDelete() As Boolean

		Return IsValidForDeleteGen()

	End Function

	Public Sub Copy(ByVal from As clsGXBankRecSettings)

		' Only the balance and date are copied, through the properties, so the balance is rounded.
		' Both IDs keep their current values.
		BankBalance = from.BankBalance
		BankDate = from.BankDate

	End Sub

End Class
