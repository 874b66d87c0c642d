''' <summary>
''' Holds one memorized transaction's fields and validates them before save or delete. String
''' setters trim and turn Nothing into String.Empty, so every length and blank check below works on
''' trimmed text.
''' </summary>
Class clsGXMemorizedTransactions
    '    Type clsGXMemorizedTransactions
    '        RowID = as string
    '        MemorizedTransactionID = as string
    '        TransactionName = as string
    '        TransactionType = as string
    '        Reference = as string
    '        BankAccountID = as string
    '        Description = as string
    '        Amount = as currency
    '        ContactID = as string
    '        PSAContactID = as string
    '        IsCash = as boolean
    '        IsCheque = as boolean
    '        IsCreditCard = as boolean
    '        IsCharge = as boolean
    '        NameAndAddress @ = as string
    '        ScreenEnteredWith = as string
    '        PrintChecked = as boolean
    '        Memo = as string
    '    EndType

    '
    '---------------------------
    '-- clsGXMemorizedTransactions --
    '---------------------------
    '

    '
    ' Class members that represent database fields
    '
    Protected mstrRowID As String = String.Empty
    '* Property returns a String
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = value.Trim
        End Set
    End Property
    Protected mstrMemorizedTransactionID As String = String.Empty
    '* Property returns a String
    Public Property MemorizedTransactionID() As String
        Get
            MemorizedTransactionID = mstrMemorizedTransactionID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrMemorizedTransactionID = String.Empty Else mstrMemorizedTransactionID = value.Trim
        End Set
    End Property
    Protected mstrTransactionName As String = String.Empty
    '* Property returns a String
    Public Property TransactionName() As String
        Get
            TransactionName = mstrTransactionName
        End Get
        Set(value As String)
            If value Is Nothing Then mstrTransactionName = String.Empty Else mstrTransactionName = value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Unlike most string fields, this one starts as Nothing rather than String.Empty and stays so
    ''' until assigned, so validation can receive Nothing here.
    ''' </summary>
    Protected mstrTransactionType As String
    '* Property returns a String
    Public Property TransactionType() As String
        Get
            TransactionType = mstrTransactionType
        End Get
        Set(value As String)
            If value Is Nothing Then mstrTransactionType = String.Empty Else mstrTransactionType = value.Trim
        End Set
    End Property
    Protected mstrReference As String = String.Empty
    '* Property returns a String
    Public Property Reference() As String
        Get
            Reference = mstrReference
        End Get
        Set(value As String)
            If value Is Nothing Then mstrReference = String.Empty Else mstrReference = value.Trim
        End Set
    End Property
    Protected mstrBankAccountID As String = String.Empty
    '* Property returns a String
    Public Property BankAccountID() As String
        Get
            BankAccountID = mstrBankAccountID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrBankAccountID = String.Empty Else mstrBankAccountID = value.Trim
        End Set
    End Property
    Protected mstrDescription As String = String.Empty
    '* Property returns a String
    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(value As String)
            If value Is Nothing Then mstrDescription = String.Empty Else mstrDescription = value.Trim
        End Set
    End Property
    Protected mdecAmount As Decimal
    '* Property returns a Decimal
    Public Property Amount() As Decimal
        Get
            Amount = mdecAmount
        End Get
        Set(value As Decimal)
            ' Amount is rounded to four places on assignment with Math.Round's default to-even
            ' rule, e.g. 12.34565 becomes 12.3456 and 12.34575 becomes 12.3458. The two-place rule
            ' applies only later, at validation.
            mdecAmount = Math.Round(value, 4)
        End Set
    End Property
    Protected mstrContactID As String = String.Empty
    '* Property returns a String
    Public Property ContactID() As String
        Get
            ContactID = mstrContactID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrContactID = String.Empty Else mstrContactID = value.Trim
        End Set
    End Property
    Protected mstrPSAContactID As String = String.Empty
    '* Property returns a String
    Public Property PSAContactID() As String
        Get
            PSAContactID = mstrPSAContactID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrPSAContactID = String.Empty Else mstrPSAContactID = value.Trim
        End Set
    End Property
    Protected mblnIsCash As Boolean
    '* Property returns a Boolean
    Public Property IsCash() As Boolean
        Get
            IsCash = mblnIsCash
        End Get
        Set(value As Boolean)
            mblnIsCash = value
        End Set
    End Property
    Protected mblnIsCheque As Boolean
    '* Property returns a Boolean
    Public Property IsCheque() As Boolean
        Get
            IsCheque = mblnIsCheque
        End Get
        Set(value As Boolean)
            mblnIsCheque = value
        End Set
    End Property
    Protected mblnIsCreditCard As Boolean
    '* Property returns a Boolean
    Public Property IsCreditCard() As Boolean
        Get
            IsCreditCard = mblnIsCreditCard
        End Get
        Set(value As Boolean)
            mblnIsCreditCard = value
        End Set
    End Property
    Protected mblnIsCharge As Boolean
    '* Property returns a Boolean
    Public Property IsCharge() As Boolean
        Get
            IsCharge = mblnIsCharge
        End Get
        Set(value As Boolean)
            mblnIsCharge = value
        End Set
    End Property
    Protected mstrNameAndAddress As String = String.Empty
    '* Property returns a String
    Public Property NameAndAddress() As String
        Get
            NameAndAddress = mstrNameAndAddress
        End Get
        Set(value As String)
            If value Is Nothing Then mstrNameAndAddress = String.Empty Else mstrNameAndAddress = value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing rather than String.Empty until assigned, like TransactionType.
    ''' </summary>
    Protected mstrScreenEnteredWith As String
    '* Property returns a String
    Public Property ScreenEnteredWith() As String
        Get
            ScreenEnteredWith = mstrScreenEnteredWith
        End Get
        Set(value As String)
            If value Is Nothing Then mstrScreenEnteredWith = String.Empty Else mstrScreenEnteredWith = value.Trim
        End Set
    End Property
    Protected mblnPrintChecked As Boolean
    '* Property returns a Boolean
    Public Property PrintChecked() As Boolean
        Get
            PrintChecked = mblnPrintChecked
        End Get
        Set(value As Boolean)
            mblnPrintChecked = value
        End Set
    End Property
    Protected mstrMemo As String = String.Empty
    '* Property returns a String
    Public Property Memo() As String
        Get
            Memo = mstrMemo
        End Get
        Set(value As String)
            If value Is Nothing Then mstrMemo = String.Empty Else mstrMemo = value.Trim
        End Set
    End Property

    '
    ' Validation routines
    '
    Friend Const mcintTransactionNameMinLength As Integer = 1
    ''' <summary>
    ''' Names must be 1 to 50 characters after trimming, so an all-space name counts as too short.
    ''' </summary>
    Friend Const mcintTransactionNameMaxLength As Integer = 50
    ''' <summary>
    ''' A minimum of zero leaves Reference optional; only the 20-character limit matters.
    ''' </summary>
    Friend Const mcintReferenceMinLength As Integer = 0
    Friend Const mcintReferenceMaxLength As Integer = 20
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    ''' <summary>
    ''' Both limits are inclusive: -99,999,999.99 and 99,999,999.99 pass, one cent beyond either
    ''' fails.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
    ''' <summary>
    ''' NameAndAddress may be empty and holds up to 240 characters.
    ''' </summary>
    Friend Const mcintNameAndAddressMinLength As Integer = 0
    Friend Const mcintNameAndAddressMaxLength As Integer = 240
    ''' <summary>
    ''' Memo may be empty.
    ''' </summary>
    Friend Const mcintMemoMinLength As Integer = 0
    Friend Const mcintMemoMaxLength As Integer = 50

    '
    'Possible error values
    'TransactionName:   1183093767	MELRAREN_STRING_TOO_LONG	'Is too long
    '                   -474765871	MELRAREN_STRING_TOO_SHORT	'Is too short
    'TransactionType:   -1443298289	MELRAREN_UNKNOWN_ST_VALUE	'Is invalid
    'Reference:         1183093767	MELRAREN_STRING_TOO_LONG	'Is too long
    '                   -474765871	MELRAREN_STRING_TOO_SHORT	'Is too short
    'BankAccountID:     -1175107497	MELRAREN_STRING_NOT_GUID	'Is not a GUID
    'Description:       1183093767	MELRAREN_STRING_TOO_LONG	'Is too long
    '                   -474765871	MELRAREN_STRING_TOO_SHORT	'Is too short
    'ContactID:         -1175107497	MELRAREN_STRING_NOT_GUID	'Is not a GUID
    'PSAContactID:      -1175107497	MELRAREN_STRING_NOT_GUID	'Is not a GUID
    'NameAndAddress:    1183093767	MELRAREN_STRING_TOO_LONG	'Is too long
    '                   -474765871	MELRAREN_STRING_TOO_SHORT	'Is too short
    'ScreenEnteredWith: -1443298289	MELRAREN_UNKNOWN_ST_VALUE	'Is invalid
    'Memo:              1183093767	MELRAREN_STRING_TOO_LONG	'Is too long
    '                   -474765871	MELRAREN_STRING_TOO_SHORT	'Is too short
    '

    ''' <summary>
    ''' General validation code used by IsValidForInsert and IsValidForUpdate
    ''' </summary>
    ''' <returns>True if valid</returns>
    ''' <remarks>General (valid for insert or update)</remarks>
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Receives any existing record with the same name and screen, for the uniqueness check at
        ' the end.
        Dim objMemorizedTransaction As clsGXMemorizedTransactions = Nothing

        'RowID US - GUID
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return (False)
        End If

        'MemorizedTransactionID US - GUID
        If Len(mstrMemorizedTransactionID) <> 0 And Len(mstrMemorizedTransactionID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.MemorizedTransactionID, "MemorizedTransactionID", "", "")
            Return (False)
        End If

        'TransactionName CR - Length
        If Len(mstrTransactionName) > mcintTransactionNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.TransactionName, "TransactionName", "", "")
            Return (False)
        End If
        If Len(mstrTransactionName) < mcintTransactionNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.TransactionName, "TransactionName", "", "")
            Return (False)
        End If

        'TransactionType M - ST
        If Not mgrGXStatic.StExists(genmSStatic.TransactionType, mstrTransactionType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TransactionType, "TransactionType", "", "")
            Return (False)
        End If

        'Reference Op - Length
        If Len(mstrReference) > mcintReferenceMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Reference, "Reference", "", "")
            Return (False)
        End If
        If Len(mstrReference) < mcintReferenceMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Reference, "Reference", "", "")
            Return (False)
        End If

        'BankAccountID Op - GUID
        If Len(mstrBankAccountID) <> 0 And Len(mstrBankAccountID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.BankAccountID, "BankAccountID", "", "")
            Return (False)
        End If
        ' Key checks run only after the length check, so the account lookup never receives a value
        ' of the wrong length.
        If mstrBankAccountID <> String.Empty Then
            'Special key verification : BankAccountID must be in accounts, type code must be B or R, must be postable
            Dim objAccount As clsGXAccounts = GetBankAccount()
            If objAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.BankAccountID, "BankAccountID", "", "")
                Return (False)
            ElseIf InStr("BR", objAccount.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.BankAccountID, "BankAccountID", "", "")
                Return (False)
            ElseIf Not objAccount.IsPostable Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.BankAccountID, "BankAccountID", "", "")
                Return (False)
            End If
        End If

        'Description CR - Length
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return (False)
        End If
        ' Description must keep at least one character after trimming.
        If Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return (False)
        End If

        'Amount Op - Min - Max - Decimals
        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return (False)
        ElseIf Not utlCmn.CheckDecimals(mdecAmount, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return (False)
        End If

        'ContactID Op - GUID
        If Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ContactID, "ContactID", "", "")
            Return (False)
        End If
        If mstrContactID <> String.Empty Then
            'Special key verification : ContactID must be in contacts
            If GetContact() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.ContactID, "ContactID", "", "")
                Return (False)
            End If
        End If

        'PSAContactID Op - GUID
        If Len(mstrPSAContactID) <> 0 And Len(mstrPSAContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PSAContactID, "PSAContactID", "", "")
            Return (False)
        End If
        If mstrPSAContactID <> String.Empty Then
            'Special key verification : PSAContactID must be in contacts
            If GetPSAContact() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PSAContactID, "PSAContactID", "", "")
                Return (False)
            End If
        End If

        'NameAndAddress Op - Length
        If Len(mstrNameAndAddress) > mcintNameAndAddressMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.NameAndAddress, "NameAndAddress", "", "")
            Return (False)
        End If
        If Len(mstrNameAndAddress) < mcintNameAndAddressMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.NameAndAddress, "NameAndAddress", "", "")
            Return (False)
        End If

        'ScreenEnteredWith M - ST
        If Not mgrGXStatic.StExists(genmSStatic.TransactionScreen, mstrScreenEnteredWith) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.ScreenEnteredWith, "ScreenEnteredWith", "", "")
            Return (False)
        End If

        'Memo CR - Length
        If Len(mstrMemo) > mcintMemoMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Memo, "Memo", "", "")
            Return (False)
        End If
        If Len(mstrMemo) < mcintMemoMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Memo, "Memo", "", "")
            Return (False)
        End If

        'TransactionName, ScreenEnteredWith PK - Unique
        objMemorizedTransaction = prvGXMemorizedTransactions.GetByTransactionNameScreenEnteredWith(mstrTransactionName, mstrScreenEnteredWith)
        If objMemorizedTransaction IsNot Nothing Then
            ' A match with the same RowID is this record being updated, so resaving it unchanged
            ' is not a duplicate. The error is reported on the TransactionName field.
            If objMemorizedTransaction.RowID <> mstrRowID Then
                glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.TransactionName, "TransactionName, ScreenEnteredWith", "", "")
                Return (False)
            End If
        End If

        Return (True)
    End Function

    ''' <summary>
    ''' General validation code used by IsValidForDelete
    ''' </summary>
    ''' <returns>True if valid</returns>
    ''' <remarks>General (valid for delete)</remarks>
    Protected Function IsValidForDeleteGen() As Boolean
        ' Deletion only requires the ID to exist; no other field is checked.
        If prvGXMemorizedTransactions.Exists(mstrMemorizedTransactionID) = False Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return (False)
        End If

        Return (True)
    End Function

    '
    ' Methods to retrieve linked records
    '
    ''' <summary>
    ''' Get bank account corresponding to key
    ''' </summary>
    ''' <returns>Record or Nothing</returns>
    ''' <remarks>Absent or M (key field)</remarks>
    Public Function GetBankAccount() As clsGXAccounts
        ' An empty key returns Nothing without a lookup, so Nothing means either no key or no
        ' matching account.
        If mstrBankAccountID = String.Empty Then
            Return (Nothing)
        End If
        Return (prvGXAccounts.GetByKey(mstrBankAccountID))
    End Function

    ''' <summary>
    ''' Get contact corresponding to key
    ''' </summary>
    ''' <returns>Record or Nothing</returns>
    ''' <remarks>Absent or M (key field)</remarks>
    Public Function GetContact() As clsGXContacts
        If mstrContactID = String.Empty Then
            Return (Nothing)
        End If
        Return (prvGXContacts.GetByKey(mstrContactID))
    End Function

    ''' <summary>
    ''' Get PSA contact corresponding to key
    ''' </summary>
    ''' <returns>Record or Nothing</returns>
    ''' <remarks>Absent or M (key field)</remarks>
    Public Function GetPSAContact() As clsGXContacts
        If mstrPSAContactID = String.Empty Then
            Return (Nothing)
        End If
        Return (prvGXContacts.GetByKey(mstrPSAContactID))
    End Function

    '
    ' Basic comparison functions
    '
    ''' <summary>
    ''' Get primary key of record
    ''' </summary>
    ''' <returns>Formatted primary key</returns>
    ''' <remarks>Format based on table_code in alphanumprn.xml</remarks>
    Public Function GetListKey() As String
        Return (mstrMemorizedTransactionID)
    End Function

    ''' <summary>
    ''' Clone (shallow copy) object
    ''' </summary>
    ''' <returns>Shallow copy of object</returns>
    ''' <remarks>Used for undelete support, possibly more</remarks>
    Public Function Clone() As clsGXMemorizedTransactions
        ' MemberwiseClone copies every field; all are strings, Decimals, Booleans or a Date, so
        ' the copy shares no mutable state with the original.
        Return (DirectCast(MemberwiseClone(), clsGXMemorizedTransactions))
    End Function

    '
    ' Basic constructors
    '
    ''' <summary>
    ''' Constructor by insert fields
    ''' </summary>
    ''' <remarks>Provided in case we need to add record in code</remarks>
    Public Sub New(strTransactionName As String, strTransactionType As String, strReference As String, strBankAccountID As String, strDescription As String, decAmount As Decimal, strContactID As String, strPSAContactID As String, blnIsCash As Boolean, blnIsCheque As Boolean, blnIsCreditCard As Boolean, blnIsCharge As Boolean, strNameAndAddress As String, strScreenEnteredWith As String, blnPrintChecked As Boolean, strMemo As String)
        ' Arguments are stored as given: unlike the setters, nothing is trimmed, Nothing is not
        ' replaced and Amount is not rounded. RowID and MemorizedTransactionID stay empty.
        mstrTransactionName = strTransactionName
        mstrTransactionType = strTransactionType
        mstrReference = strReference
        mstrBankAccountID = strBankAccountID
        mstrDescription = strDescription
        mdecAmount = decAmount
        mstrContactID = strContactID
        mstrPSAContactID = strPSAContactID
        mblnIsCash = blnIsCash
        mblnIsCheque = blnIsCheque
        mblnIsCreditCard = blnIsCreditCard
        mblnIsCharge = blnIsCharge
        mstrNameAndAddress = strNameAndAddress
        mstrScreenEnteredWith = strScreenEnteredWith
        mblnPrintChecked = blnPrintChecked
        mstrMemo = strMemo
    End Sub

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    ''' <remarks>Initializes empty object</remarks>
    Public Sub New()
    End Sub

    '
    ' Additional members
    '
    Private mdtmTransactionDate As Date
    '* Property returns a Date
    Public Property TransactionDate() As Date
        Get
            TransactionDate = mdtmTransactionDate
        End Get
        Set(value As Date)
            ' These extra members are not checked by any validation routine, and their setters
            ' store values exactly as given.
            mdtmTransactionDate = value
        End Set
    End Property
    Private mblnIsOpeningBalance As Boolean
    '* Property returns a Boolean
    Public Property IsOpeningBalance() As Boolean
        Get
            IsOpeningBalance = mblnIsOpeningBalance
        End Get
        Set(value As Boolean)
            mblnIsOpeningBalance = value
        End Set
    End Property
    Private mdecGSTRate As Decimal
    '* Property returns a Decimal
    Public Property GSTRate() As Decimal
        Get
            GSTRate = mdecGSTRate
        End Get
        Set(value As Decimal)
            mdecGSTRate = value
        End Set
    End Property
    Private mdecPSTRate As Decimal
    '* Property returns a Decimal
    Public Property PSTRate() As Decimal
        Get
            PSTRate = mdecPSTRate
        End Get
        Set(value As Decimal)
            mdecPSTRate = value
        End Set
    End Property
    Private mstrPSTBasis As String
    '* Property returns a String
    Public Property PSTBasis() As String
        Get
            PSTBasis = mstrPSTBasis
        End Get
        Set(value As String)
            mstrPSTBasis = value
        End Set
    End Property
    Private mstrPSTDetail As String
    '* Property returns a String
    Public Property PSTDetail() As String
        Get
            PSTDetail = mstrPSTDetail
        End Get
        Set(value As String)
            mstrPSTDetail = value
        End Set
    End Property
    Private mstrRemittanceType As String
    '* Property returns a String
    Public Property RemittanceType() As String
        Get
            RemittanceType = mstrRemittanceType
        End Get
        Set(value As String)
            mstrRemittanceType = value
        End Set
    End Property
    Private mstrInternalNotes As String
    '* Property returns a String
    Public Property InternalNotes() As String
        Get
            InternalNotes = mstrInternalNotes
        End Get
        Set(value As String)
            mstrInternalNotes = value
        End Set
    End Property
    Private mstrExternalNotes As String
    '* Property returns a String
    Public Property ExternalNotes() As String
        Get
            ExternalNotes = mstrExternalNotes
        End Get
        Set(value As String)
            mstrExternalNotes = value
        End Set
    End Property
    Private mdecCreateCreditAmount As Decimal
    '* Property returns a Decimal
    Public Property CreateCreditAmount() As Decimal
        Get
            CreateCreditAmount = mdecCreateCreditAmount
        End Get
        Set(value As Decimal)
            mdecCreateCreditAmount = value
        End Set
    End Property
    Private mdecApplyCreditAmount As Decimal
    '* Property returns a Decimal
    Public Property ApplyCreditAmount() As Decimal
        Get
            ApplyCreditAmount = mdecApplyCreditAmount
        End Get
        Set(value As Decimal)
            mdecApplyCreditAmount = value
        End Set
    End Property
    Private mstrFitid As String
    '* Property returns a String
    Public Property Fitid() As String
        Get
            Fitid = mstrFitid
        End Get
        Set(value As String)
            mstrFitid = value
        End Set
    End Property
    Private mblnWasAddedFromApp As Boolean
    '* Property returns a Boolean
    Public Property WasAddedFromApp() As Boolean
        Get
            WasAddedFromApp = mblnWasAddedFromApp
        End Get
        Set(value As Boolean)
            mblnWasAddedFromApp = value
        End Set
    End Property

    ''' <summary>
    ''' Validation before insert
    ''' </summary>
    ''' <returns>True if valid</returns>
    Public Function IsValidForInsert() As Boolean
        ' General checks run first; on failure some generic errors are replaced with
        ' screen-specific codes before returning False.
        If Not IsValidForInsertUpdateGen() Then
            Select Case glbError.ErrorCode
                ' A TransactionName that is blank after trimming is reported with the blank-name
                ' code; other too-short fields keep the generic code.
                Case utlMsgBase.DatagenNew.StringTooSmallForField
                    Select Case glbError.ErrorField
                        Case menmFields.TransactionName
                            glbError.SetError(utlMsgBase.Transactions.ErDcMemNameRequired, "", "", "")
                    End Select
                Case utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord
                    If glbError.ErrorField = menmFields.Description Then
                        glbError.SetError(utlMsgBase.Memorized.NameMustBeUnique, "", "", "")
                    End If
            End Select
            Return (False)
        End If

        ' UserCheck runs only after every general check has passed.
        If Not UserCheck() Then
            Return (False)
        End If

        Return (True)
    End Function

    ''' <summary>
    ''' Validation before update
    ''' </summary>
    ''' <returns>True if valid</returns>
    Public Function IsValidForUpdate() As Boolean
        ' Updates apply exactly the insert rules, including the error remapping.
        Return (IsValidForInsert())
    End Function

    ''' <summary>
    ''' Validation before delete
    ''' </summary>
    ''' <returns>True if valid</returns>
    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return (False)
        End If

        Return (True)
    End Function

    ''' <summary>
    ''' Always returns True.
    ''' </summary>
    Private Function UserCheck() As Boolean
        Return (True)
    End Function

    '
    ' Enum to designate variable represented by alphanumprn_id in alphanumprn.xml
    ' With menmFields.fieldname instead of a number, it enables OnError with the field name
    '
    ' Suggested string to display to user is in comment at end of line
    '
    Friend Enum menmFields As Integer
        ''' <summary>
        ''' These numbers identify the field in an error; this class uses 444 to 461 and the detail
        ''' class 462 to 470.
        ''' </summary>
        RowID = 444
        MemorizedTransactionID = 445
        TransactionName = 446 'Transaction name
        TransactionType = 447 'Type
        Reference = 448 'Reference
        BankAccountID = 449 'Bank account
        Description = 450 'Description
        Amount = 451 'Amount
        ContactID = 452 'Contact
        PSAContactID = 453
        IsCash = 454
        IsCheque = 455
        IsCreditCard = 456
        IsCharge = 457
        NameAndAddress = 458
        ScreenEnteredWith = 459
        PrintChecked = 460
        Memo = 461 'Memo
    End Enum

End Class
