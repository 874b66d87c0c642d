''' <summary>
''' Holds one set of ledger account assignments as eleven required account ID strings, plus an
''' optional row ID and setting ID. Callers fill the IDs through the properties or the
''' eleven-argument constructor, then call IsValidForInsert, IsValidForUpdate or IsValidForDelete
''' before saving. Insert and update validation first checks each ID's format, then loads the
''' account through prvGXAccounts and checks its type code and postability, and finally runs
''' UserCheck against mgrDbCommon. Every failure records a code through glbError.SetError and
''' returns False at once, so a False result leaves exactly one error for the caller to read from
''' glbError.
''' </summary>
Friend Class clsGXMandatoryAccountSettings
#Region "Field Variables"
	''' <summary>
	''' All fields start as String.Empty rather than Nothing, so validation and the Get*Account
	''' lookups can compare against String.Empty without a null check on a fresh instance.
	''' </summary>
	Protected mstrRowID As String = String.Empty
	Protected mstrMandatoryAccountSettingID As String = String.Empty
	Protected mstrRetainedEarningsAccountID As String = String.Empty
	Protected mstrCurrentEarningsAccountID As String = String.Empty
	Protected mstrCapitalGainsAccountID As String = String.Empty
	Protected mstrCapitalLossAccountID As String = String.Empty
	Protected mstrGSTReceivedAccountID As String = String.Empty
	Protected mstrGSTPaidAccountID As String = String.Empty
	Protected mstrPSTReceivedAccountID As String = String.Empty
	Protected mstrPSTPaidAccountID As String = String.Empty
	Protected mstrAccountsReceivableAccountID As String = String.Empty
	Protected mstrAccountsPayableAccountID As String = String.Empty
	Protected mstrDepreciationExpenseAccountID As String = String.Empty
#End Region

#Region "Enums"
	''' <summary>
	''' Members count up from 414, so MandatoryAccountSettingID is 415, RetainedEarningsAccountID is
	''' 416 and so on to DepreciationExpenseAccountID at 426; these match the second argument passed
	''' to glbError.SetError for each field in IsValidForInsertUpdateGen.
	''' </summary>
	Friend Enum menmFields
		RowID = 414
		MandatoryAccountSettingID
		RetainedEarningsAccountID
		CurrentEarningsAccountID
		CapitalGainsAccountID
		CapitalLossAccountID
    GSTReceivedAccountID
		GSTPaidAccountID
		PSTReceivedAccountID
		PSTPaidAccountID
		AccountsReceivableAccountID
		AccountsPayableAccountID
		DepreciationExpenseAccountID
	End Enum
#End Region

#Region "Properties"
	Public Property RowID() As String
		Get
			RowID = mstrRowID
		End Get
		Set(ByVal Value As String)
			' Every setter follows this pattern: Nothing is stored as String.Empty and any other
			' value is trimmed, so " abc " is stored as "abc" and the 36-character length check
			' later applies to the trimmed text.
			If Value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = Value.Trim
		End Set
	End Property

	Public Property MandatoryAccountSettingID() As String
		Get
			MandatoryAccountSettingID = mstrMandatoryAccountSettingID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrMandatoryAccountSettingID = String.Empty Else mstrMandatoryAccountSettingID = Value.Trim
		End Set
	End Property

	Public Property RetainedEarningsAccountID() As String
		Get
			RetainedEarningsAccountID = mstrRetainedEarningsAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrRetainedEarningsAccountID = String.Empty Else mstrRetainedEarningsAccountID = Value.Trim
		End Set
	End Property

	Public Property CurrentEarningsAccountID() As String
		Get
			CurrentEarningsAccountID = mstrCurrentEarningsAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrCurrentEarningsAccountID = String.Empty Else mstrCurrentEarningsAccountID = Value.Trim
		End Set
	End Property

	Public Property CapitalGainsAccountID() As String
		Get
			CapitalGainsAccountID = mstrCapitalGainsAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrCapitalGainsAccountID = String.Empty Else mstrCapitalGainsAccountID = Value.Trim
		End Set
	End Property

	Public Property CapitalLossAccountID() As String
		Get
			CapitalLossAccountID = mstrCapitalLossAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrCapitalLossAccountID = String.Empty Else mstrCapitalLossAccountID = Value.Trim
		End Set
	End Property

    Public Property GSTReceivedAccountID() As String
        Get
            GSTReceivedAccountID = mstrGSTReceivedAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrGSTReceivedAccountID = String.Empty Else mstrGSTReceivedAccountID = Value.Trim
        End Set
    End Property

	Public Property GSTPaidAccountID() As String
		Get
			GSTPaidAccountID = mstrGSTPaidAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrGSTPaidAccountID = String.Empty Else mstrGSTPaidAccountID = Value.Trim
		End Set
	End Property

	Public Property PSTReceivedAccountID() As String
		Get
			PSTReceivedAccountID = mstrPSTReceivedAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrPSTReceivedAccountID = String.Empty Else mstrPSTReceivedAccountID = Value.Trim
		End Set
	End Property

	Public Property PSTPaidAccountID() As String
		Get
			PSTPaidAccountID = mstrPSTPaidAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrPSTPaidAccountID = String.Empty Else mstrPSTPaidAccountID = Value.Trim
		End Set
	End Property

	Public Property AccountsReceivableAccountID() As String
		Get
			AccountsReceivableAccountID = mstrAccountsReceivableAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrAccountsReceivableAccountID = String.Empty Else mstrAccountsReceivableAccountID = Value.Trim
		End Set
	End Property

	Public Property AccountsPayableAccountID() As String
		Get
			AccountsPayableAccountID = mstrAccountsPayableAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrAccountsPayableAccountID = String.Empty Else mstrAccountsPayableAccountID = Value.Trim
		End Set
	End Property

	Public Property DepreciationExpenseAccountID() As String
		Get
			DepreciationExpenseAccountID = mstrDepreciationExpenseAccountID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrDepreciationExpenseAccountID = String.Empty Else mstrDepreciationExpenseAccountID = Value.Trim
		End Set
	End Property

#End Region

#Region "Validation"
	''' <summary>
	''' Checks the fields in declaration order and stops at the first failure, so a record with
	''' several bad IDs reports only the earliest one. It only validates values and looks up
	''' accounts; it changes no field.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean

		'Returns True if the instance is valid to update, False otherwise

		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			glbError.SetError(-1175107497, 414, "RowID", "", "")
			Return False
		End If

		' Same optional rule as RowID; an empty setting ID is allowed here even though
		' IsValidForDeleteGen later looks it up with Exists.
		If Len(mstrMandatoryAccountSettingID) <> 0 And Len(mstrMandatoryAccountSettingID) <> 36 Then
			glbError.SetError(-1175107497, 415, "MandatoryAccountSettingID", "", "")
			Return False
		End If

		' Unlike the two IDs above, each account ID is required. A wrong length is caught here
		' first. An empty value passes this test because its length is 0, and falls to the ElseIf,
		' which reports a different code.
		If Len(mstrRetainedEarningsAccountID) <> 0 And Len(mstrRetainedEarningsAccountID) <> 36 Then
			glbError.SetError(-1175107497, 416, "RetainedEarningsAccountID", "", "")
			Return False
		ElseIf mstrRetainedEarningsAccountID = String.Empty Then
			glbError.SetError(1067296858, 416, "RetainedEarningsAccountID", "", "")
			Return False
		Else
			' This branch is reached only with a 36-character ID, so the getter always attempts
			' prvGXAccounts.GetByKey. A Nothing result means no account matched the key.
			Dim objAccounts As clsGXAccounts = GetRetainedEarningsAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 416, "RetainedEarningsAccountID", "", "")
				Return False
			ElseIf InStr("Q", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 416, "RetainedEarningsAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 416, "RetainedEarningsAccountID", "", "")
				Return False
			End If
		End If

		If Len(mstrCurrentEarningsAccountID) <> 0 And Len(mstrCurrentEarningsAccountID) <> 36 Then
			glbError.SetError(-1175107497, 417, "CurrentEarningsAccountID", "", "")
			Return False
		ElseIf mstrCurrentEarningsAccountID = String.Empty Then
			glbError.SetError(1067296858, 417, "CurrentEarningsAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetCurrentEarningsAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 417, "CurrentEarningsAccountID", "", "")
				Return False
			ElseIf InStr("Q", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 417, "CurrentEarningsAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 417, "CurrentEarningsAccountID", "", "")
				Return False
			End If
		End If

		' Capital gains follows the same four-step chain, but its accepted type code is "I".
		If Len(mstrCapitalGainsAccountID) <> 0 And Len(mstrCapitalGainsAccountID) <> 36 Then
			glbError.SetError(-1175107497, 418, "CapitalGainsAccountID", "", "")
			Return False
		ElseIf mstrCapitalGainsAccountID = String.Empty Then
			glbError.SetError(1067296858, 418, "CapitalGainsAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetCapitalGainsAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 418, "CapitalGainsAccountID", "", "")
				Return False
			ElseIf InStr("I", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 418, "CapitalGainsAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 418, "CapitalGainsAccountID", "", "")
				Return False
			End If
		End If

		If Len(mstrCapitalLossAccountID) <> 0 And Len(mstrCapitalLossAccountID) <> 36 Then
			glbError.SetError(-1175107497, 419, "CapitalLossAccountID", "", "")
			Return False
		ElseIf mstrCapitalLossAccountID = String.Empty Then
			glbError.SetError(1067296858, 419, "CapitalLossAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetCapitalLossAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 419, "CapitalLossAccountID", "", "")
				Return False
			ElseIf InStr("E", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 419, "CapitalLossAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 419, "CapitalLossAccountID", "", "")
				Return False
			End If
		End If

        ' Both GST accounts and both PST accounts go through the same chain. The received accounts
        ' require "L" and the paid accounts require "A".
        If Len(mstrGSTReceivedAccountID) <> 0 And Len(mstrGSTReceivedAccountID) <> 36 Then
            glbError.SetError(-1175107497, 420, "GSTReceivedAccountID", "", "")
            Return False
        ElseIf mstrGSTReceivedAccountID = String.Empty Then
            glbError.SetError(1067296858, 420, "GSTReceivedAccountID", "", "")
            Return False
        Else
            Dim objAccounts As clsGXAccounts = GetGSTReceivedAccount()
            If objAccounts Is Nothing Then
                glbError.SetError(888933933, 420, "GSTReceivedAccountID", "", "")
                Return False
            ElseIf InStr("L", objAccounts.TypeCode) = 0 Then
                glbError.SetError(1296435713, 420, "GSTReceivedAccountID", "", "")
                Return False
            ElseIf Not objAccounts.IsPostable Then
                glbError.SetError(7373719, 420, "GSTReceivedAccountID", "", "")
                Return False
            End If
        End If

		If Len(mstrGSTPaidAccountID) <> 0 And Len(mstrGSTPaidAccountID) <> 36 Then
			glbError.SetError(-1175107497, 421, "GSTPaidAccountID", "", "")
			Return False
		ElseIf mstrGSTPaidAccountID = String.Empty Then
			glbError.SetError(1067296858, 421, "GSTPaidAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetGSTPaidAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 421, "GSTPaidAccountID", "", "")
				Return False
			ElseIf InStr("A", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 421, "GSTPaidAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 421, "GSTPaidAccountID", "", "")
				Return False
			End If
		End If

		If Len(mstrPSTReceivedAccountID) <> 0 And Len(mstrPSTReceivedAccountID) <> 36 Then
			glbError.SetError(-1175107497, 422, "PSTReceivedAccountID", "", "")
			Return False
		ElseIf mstrPSTReceivedAccountID = String.Empty Then
			glbError.SetError(1067296858, 422, "PSTReceivedAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetPSTReceivedAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 422, "PSTReceivedAccountID", "", "")
				Return False
			ElseIf InStr("L", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 422, "PSTReceivedAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 422, "PSTReceivedAccountID", "", "")
				Return False
			End If
		End If

		If Len(mstrPSTPaidAccountID) <> 0 And Len(mstrPSTPaidAccountID) <> 36 Then
			glbError.SetError(-1175107497, 423, "PSTPaidAccountID", "", "")
			Return False
		ElseIf mstrPSTPaidAccountID = String.Empty Then
			glbError.SetError(1067296858, 423, "PSTPaidAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetPSTPaidAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 423, "PSTPaidAccountID", "", "")
				Return False
			ElseIf InStr("A", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 423, "PSTPaidAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 423, "PSTPaidAccountID", "", "")
				Return False
			End If
		End If

		' Accounts receivable requires type "A" and accounts payable requires "L", the same
		' letters as the paid and received tax accounts.
		If Len(mstrAccountsReceivableAccountID) <> 0 And Len(mstrAccountsReceivableAccountID) <> 36 Then
			glbError.SetError(-1175107497, 424, "AccountsReceivableAccountID", "", "")
			Return False
		ElseIf mstrAccountsReceivableAccountID = String.Empty Then
			glbError.SetError(1067296858, 424, "AccountsReceivableAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetAccountsReceivableAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 424, "AccountsReceivableAccountID", "", "")
				Return False
			ElseIf InStr("A", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 424, "AccountsReceivableAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 424, "AccountsReceivableAccountID", "", "")
				Return False
			End If
		End If

		If Len(mstrAccountsPayableAccountID) <> 0 And Len(mstrAccountsPayableAccountID) <> 36 Then
			glbError.SetError(-1175107497, 425, "AccountsPayableAccountID", "", "")
			Return False
		ElseIf mstrAccountsPayableAccountID = String.Empty Then
			glbError.SetError(1067296858, 425, "AccountsPayableAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetAccountsPayableAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 425, "AccountsPayableAccountID", "", "")
				Return False
			ElseIf InStr("L", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 425, "AccountsPayableAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 425, "AccountsPayableAccountID", "", "")
				Return False
			End If
		End If

		If Len(mstrDepreciationExpenseAccountID) <> 0 And Len(mstrDepreciationExpenseAccountID) <> 36 Then
			glbError.SetError(-1175107497, 426, "DepreciationExpenseAccountID", "", "")
			Return False
		ElseIf mstrDepreciationExpenseAccountID = String.Empty Then
			glbError.SetError(1067296858, 426, "DepreciationExpenseAccountID", "", "")
			Return False
		Else
			Dim objAccounts As clsGXAccounts = GetDepreciationExpenseAccount()
			If objAccounts Is Nothing Then
				glbError.SetError(888933933, 426, "DepreciationExpenseAccountID", "", "")
				Return False
			ElseIf InStr("E", objAccounts.TypeCode) = 0 Then
				glbError.SetError(1296435713, 426, "DepreciationExpenseAccountID", "", "")
				Return False
			ElseIf Not objAccounts.IsPostable Then
				glbError.SetError(7373719, 426, "DepreciationExpenseAccountID", "", "")
				Return False
			End If
		End If

		' Reached only when all eleven account IDs are present, 36 characters long, resolvable, of
		' the required type and postable, and both optional IDs are empty or 36 characters.
		Return True
	End Function

	''' <summary>
	''' The only delete rule is that a stored record with this setting ID must exist. An empty
	''' setting ID is passed straight to Exists.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean

		' This SetError call passes the error code and three strings, with no field number, unlike
		' the calls in IsValidForInsertUpdateGen.
		If Not prvGXMandatoryAccountSettings.Exists(mstrMandatoryAccountSettingID) Then glbError.SetError(-1498521962, "", "", "") : Return False

		Return True
	End Function

	''' <summary>
	''' Every Get*Account method follows this pattern: an empty ID returns Nothing without a lookup,
	''' and any other ID goes to prvGXAccounts.GetByKey, even if it fails the 36-character rule.
	''' Each call performs a fresh lookup, so validation sees the current account data.
	''' </summary>
	Public Function GetRetainedEarningsAccount() As clsGXAccounts
		If mstrRetainedEarningsAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrRetainedEarningsAccountID)
	End Function

	Public Function GetCurrentEarningsAccount() As clsGXAccounts
		If mstrCurrentEarningsAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrCurrentEarningsAccountID)
	End Function

	Public Function GetCapitalGainsAccount() As clsGXAccounts
		If mstrCapitalGainsAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrCapitalGainsAccountID)
	End Function

	Public Function GetCapitalLossAccount() As clsGXAccounts
		If mstrCapitalLossAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrCapitalLossAccountID)
	End Function

	Public Function GetGSTReceivedAccount() As clsGXAccounts
        If mstrGSTReceivedAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrGSTReceivedAccountID)
    End Function

	Public Function GetGSTPaidAccount() As clsGXAccounts
		If mstrGSTPaidAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrGSTPaidAccountID)
	End Function

	Public Function GetPSTReceivedAccount() As clsGXAccounts
		If mstrPSTReceivedAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrPSTReceivedAccountID)
	End Function

	Public Function GetPSTPaidAccount() As clsGXAccounts
		If mstrPSTPaidAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrPSTPaidAccountID)
	End Function

	Public Function GetAccountsReceivableAccount() As clsGXAccounts
		If mstrAccountsReceivableAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrAccountsReceivableAccountID)
	End Function

	Public Function GetAccountsPayableAccount() As clsGXAccounts
		If mstrAccountsPayableAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrAccountsPayableAccountID)
	End Function

	Public Function GetDepreciationExpenseAccount() As clsGXAccounts
		If mstrDepreciationExpenseAccountID = String.Empty Then Return Nothing Else Return prvGXAccounts.GetByKey(mstrDepreciationExpenseAccountID)
	End Function

	''' <summary>
	''' The list key is the setting ID, not RowID, so two instances with the same setting ID produce
	''' the same key.
	''' </summary>
	Public Function GetListKey() As String
		Return mstrMandatoryAccountSettingID
	End Function

	''' <summary>
	''' MemberwiseClone copies field references. Because every field is an immutable String,
	''' changing a property on the clone replaces only the clone's field and leaves the original
	''' unchanged.
	''' </summary>
	Public Function Clone() As clsGXMandatoryAccountSettings
		Return DirectCast(MemberwiseClone, clsGXMandatoryAccountSettings)
	End Function
#End Region

    ''' <summary>
    ''' The constructor assigns the account IDs directly to the fields and bypasses the property
    ''' setters. Values are therefore stored untrimmed, and Nothing stays Nothing instead of
    ''' becoming String.Empty. RowID and MandatoryAccountSettingID keep their empty defaults.
    ''' </summary>
    Public Sub New(ByVal strRetainedEarningsAccountID As String, ByVal strCurrentEarningsAccountID As String,
                   ByVal strCapitalGainsAccountID As String, ByVal strCapitalLossAccountID As String,
                   ByVal strGSTReceivedAccountID As String, ByVal strGSTPaidAccountID As String,
                   ByVal strPSTReceivedAccountID As String, ByVal strPSTPaidAccountID As String,
                   ByVal strAccountsReceivableAccountID As String, ByVal strAccountsPayableAccountID As String,
                   ByVal strDepreciationExpenseAccountID As String)
        MyBase.New()


        ' Assign through the properties instead if trimming is needed. With direct assignment, an
        ' ID that is 36 characters plus a trailing space fails the length check.
        mstrRetainedEarningsAccountID = strRetainedEarningsAccountID
        mstrCurrentEarningsAccountID = strCurrentEarningsAccountID
        mstrCapitalGainsAccountID = strCapitalGainsAccountID
        mstrCapitalLossAccountID = strCapitalLossAccountID
        mstrGSTReceivedAccountID = strGSTReceivedAccountID
        mstrGSTPaidAccountID = strGSTPaidAccountID
        mstrPSTReceivedAccountID = strPSTReceivedAccountID
        mstrPSTPaidAccountID = strPSTPaidAccountID
        mstrAccountsReceivableAccountID = strAccountsReceivableAccountID
        mstrAccountsPayableAccountID = strAccountsPayableAccountID
        mstrDepreciationExpenseAccountID = strDepreciationExpenseAccountID


    End Sub
    ''' <summary>
    ''' Leaves every field at String.Empty, so validating a new instance without setting any
    ''' properties fails on the retained earnings account as a missing required value.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

	''' <summary>
	''' Field and account checks run before UserCheck, so the mgrDbCommon queries only happen for a
	''' record whose accounts already resolved and passed type and postability checks.
	''' </summary>
	Public Function IsValidForInsert() As Boolean

		If Not IsValidForInsertUpdateGen() Then Return False

		'User check
		If Not UserCheck() Then Return False

		Return True
	End Function

    ''' <summary>
    ''' Update applies exactly the same rules as insert, including UserCheck; an update-only rule
    ''' would have to be added here rather than in IsValidForInsert.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        Return IsValidForInsert()
	End Function

	''' <summary>
	''' The delete rules involve only the existence check; no account or user rules are applied.
	''' </summary>
	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then Return False
		Return True
	End Function

	''' <summary>
	''' Asks mgrDbCommon, for three of the eleven accounts, whether each may be made
	''' non-user-postable. The accounts are checked in the order receivable, payable, current
	''' earnings, and the first refusal stops the method.
	''' </summary>
	Private Function UserCheck() As Boolean

		' check AccountsReceivableAccountID
		Dim strInvalidReason As String = String.Empty
		' The same strInvalidReason variable is handed to each call, and its content after a
		' refusal becomes the message argument of that step's SetError call, each with its own
		' error code.
		If Not mgrDbCommon.CanMakeAccountNonUserPostable(AccountsReceivableAccountID, strInvalidReason) Then
			glbError.SetError(-1562531742, strInvalidReason, "", "")
			Return False
		End If

		' check AccountsPayableAccountID
		If Not mgrDbCommon.CanMakeAccountNonUserPostable(AccountsPayableAccountID, strInvalidReason) Then
			glbError.SetError(1731276958, strInvalidReason, "", "")
			Return False
		End If

		' check CurrentEarningsAccountID
		If Not mgrDbCommon.CanMakeAccountNonUserPostable(CurrentEarningsAccountID, strInvalidReason) Then
			' Current earnings is the last account checked. A refusal for receivable or payable
			' returns earlier, so this check is never reached in that case.
			glbError.SetError(923013110, strInvalidReason, "", "")
			Return False
		End If

		' True here means all three accounts passed CanMakeAccountNonUserPostable. The other eight
		' account IDs are not checked by this method.
		Return True
	End Function

End Class
