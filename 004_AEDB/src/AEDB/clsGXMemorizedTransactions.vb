' Holds one memorized transaction in memory and decides whether it may be inserted, updated or
' deleted. Property setters normalize input as it arrives: strings are trimmed, Nothing is stored
' as empty and amounts are rounded. IsValidForInsertUpdateGen then checks the stored fields in a
' fixed order, stops at the first failure and leaves one error code and field id in glbError.
' IsValidForInsert runs that check, swaps two of those errors for more specific messages and then
' calls UserCheck, and IsValidForUpdate reuses it unchanged. Bank account, contact and
' name-uniqueness lookups go through the prv provider classes, so validation reads stored data as
' well as the object's own fields.
Namespace AEDB
Friend Class clsGXMemorizedTransactions

    'Primary key fields
    Protected mstrRowID As String = String.Empty
    ''' <summary>
    ''' Key that delete validation tests and GetListKey returns; validation checks only that it is
    ''' empty or exactly 36 characters long.
    ''' </summary>
    Protected mstrMemorizedTransactionID As String = String.Empty
    'Other fields
    Protected mstrTransactionName As String = String.Empty
    ''' <summary>
    ''' Unlike most string fields here it has no initializer, so it holds Nothing until the property
    ''' or a constructor sets it.
    ''' </summary>
    Protected mstrTransactionType As String
    Protected mstrReference As String = String.Empty
    Protected mstrBankAccountID As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mdecAmount As Decimal
    Protected mstrContactID As String = String.Empty
    Protected mstrPSAContactID As String = String.Empty
    Protected mblnIsCash As Boolean
    Protected mblnIsCheque As Boolean
    Protected mblnIsCreditCard As Boolean
    Protected mblnIsCharge As Boolean
    Protected mstrNameAndAddress As String = String.Empty
    Protected mstrScreenEnteredWith As String
    Protected mblnPrintChecked As Boolean

    'Constants
    Friend Const mcintTransactionNameMinLength As Integer = 1
    Friend Const mcintTransactionNameMaxLength As Integer = 50
    Friend Const mcintReferenceMinLength As Integer = 0
    Friend Const mcintReferenceMaxLength As Integer = 20
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    ''' <summary>
    ''' Inclusive range for Amount. The setter rounds to four places first, so 99999999.991 is kept
    ''' as entered and fails, even though it would display as 99999999.99 at two places.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcintNameAndAddressMinLength As Integer = 0
    Friend Const mcintNameAndAddressMaxLength As Integer = 240

    'Enumerations
    Friend Enum menmFields
        ''' <summary>
        ''' Field ids passed to glbError.SetError so callers can tell which field failed. Members
        ''' number consecutively from 449, so TransactionName is 451 and Description is 455.
        ''' </summary>
        RowID = 449
        MemorizedTransactionID
        TransactionName
        TransactionType
        Reference
        BankAccountID
        Description
        Amount
        ContactID
        PSAContactID
        IsCash
        IsCheque
        IsCreditCard
        IsCharge
        NameAndAddress
        ScreenEnteredWith
        PrintChecked
    End Enum

#Region "Gen properties"

    ''' <summary>
    ''' Like every string setter in this class, it trims the value and stores Nothing as empty, so
    ''' whitespace-only input becomes empty and passes the optional-key length test.
    ''' </summary>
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

    Public Property MemorizedTransactionID() As String
        Get
            Return mstrMemorizedTransactionID
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrMemorizedTransactionID = String.Empty

            Else

                mstrMemorizedTransactionID = Value.Trim

            End If

        End Set
    End Property

    Public Property TransactionName() As String
        Get
            Return mstrTransactionName
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrTransactionName = String.Empty

            Else

                mstrTransactionName = Value.Trim

            End If

        End Set
    End Property

    Public Property TransactionType() As String
        Get
            Return mstrTransactionType
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrTransactionType = String.Empty

            Else

                mstrTransactionType = Value.Trim

            End If

        End Set
    End Property

    Public Property Reference() As String
        Get
            Return mstrReference
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrReference = String.Empty

            Else

                mstrReference = Value.Trim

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

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrDescription = String.Empty

            Else

                mstrDescription = Value.Trim

            End If

        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)

            ' Math.Round on a Decimal rounds halves to even, so 1.23445 is stored as 1.2344 and
            ' 1.23455 as 1.2346.
            mdecAmount = Math.Round(Value, 4)

        End Set
    End Property

    Public Property ContactID() As String
        Get
            Return mstrContactID
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrContactID = String.Empty

            Else

                mstrContactID = Value.Trim

            End If

        End Set
    End Property

    Public Property PSAContactID() As String
        Get
            Return mstrPSAContactID
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrPSAContactID = String.Empty

            Else

                mstrPSAContactID = Value.Trim

            End If

        End Set
    End Property

    ''' <summary>
    ''' The four payment flags are stored as given; validation places no rule on how many of them
    ''' are set.
    ''' </summary>
    Public Property IsCash() As Boolean
        Get
            Return mblnIsCash
        End Get
        Set(ByVal Value As Boolean)

            mblnIsCash = Value

        End Set
    End Property

    Public Property IsCheque() As Boolean
        Get
            Return mblnIsCheque
        End Get
        Set(ByVal Value As Boolean)

            mblnIsCheque = Value

        End Set
    End Property

    Public Property IsCreditCard() As Boolean
        Get
            Return mblnIsCreditCard
        End Get
        Set(ByVal Value As Boolean)

            mblnIsCreditCard = Value

        End Set
    End Property

    Public Property IsCharge() As Boolean
        Get
            Return mblnIsCharge
        End Get
        Set(ByVal Value As Boolean)

            mblnIsCharge = Value

        End Set
    End Property

    Public Property NameAndAddress() As String
        Get
            Return mstrNameAndAddress
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrNameAndAddress = String.Empty

            Else

                mstrNameAndAddress = Value.Trim

            End If

        End Set
    End Property

    Public Property ScreenEnteredWith() As String
        Get
            Return mstrScreenEnteredWith
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrScreenEnteredWith = String.Empty

            Else

                mstrScreenEnteredWith = Value.Trim

            End If

        End Set
    End Property

    Public Property PrintChecked() As Boolean
        Get
            Return mblnPrintChecked
        End Get
        Set(ByVal Value As Boolean)

            mblnPrintChecked = Value

        End Set
    End Property

    ''' <summary>
    ''' Returns True only when every check passes. Each failure returns at once, so glbError holds
    ''' just that one error, and IsValidForInsert reads its ErrorCode and ErrorField afterward.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim clsExistData As clsGXMemorizedTransactions = Nothing
        Dim clsExistData1 As clsGXAccounts

        ' Optional key: empty passes, otherwise exactly 36 characters are required, so "abc"
        ' (length 3) reports GuidValueInvalid. Only the length is tested, not the characters.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")

            Return False

        End If

        If Len(mstrMemorizedTransactionID) <> 0 And Len(mstrMemorizedTransactionID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.MemorizedTransactionID, "MemorizedTransactionID", "", "")

            Return False

        End If

        If Len(mstrTransactionName) > mcintTransactionNameMaxLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.TransactionName, "TransactionName", "", "")

            Return False

        End If

        If Len(mstrTransactionName) < mcintTransactionNameMinLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.TransactionName, "TransactionName", "", "")

            Return False

        End If

        ' The value must be one of the entries in mgrGXStatic's TransactionType static list;
        ' otherwise NotWithinEnumLimits is reported.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionType, mstrTransactionType) Then

            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TransactionType, "TransactionType", "", "")

            Return False

        End If

        If Len(mstrReference) > mcintReferenceMaxLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Reference, "Reference", "", "")

            Return False

        End If

        If Len(mstrReference) < mcintReferenceMinLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Reference, "Reference", "", "")

            Return False

        End If

        If Len(mstrBankAccountID) <> 0 And Len(mstrBankAccountID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.BankAccountID, "BankAccountID", "", "")

            Return False

        End If

        ' The bank account is optional, but when one is given it must exist, have a matching type
        ' code and be postable. The length check above runs first, so a malformed ID reports
        ' DatagenNew.GuidValueInvalid instead of a failed lookup.
        If mstrBankAccountID <> String.Empty Then

            ' Loads the account once and reuses it for both the type check and the postable check
            ' below.
            clsExistData1 = GetBankAccount()

            If clsExistData1 Is Nothing Then

                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.BankAccountID, "BankAccountID", "", "")

                Return False

            End If

            ' InStr searches for TypeCode inside "BR", so "B" returns 1 and "R" returns 2 and both
            ' pass, while "X" returns 0 and reports AccountWrongTypeCode.
            If InStr("BR", clsExistData1.TypeCode) = 0 Then

                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.BankAccountID, "BankAccountID", "", "")

                Return False

            End If

            ' A matching type is not enough: an account that is not postable is reported with
            ' AccountWrongClassCode.
            If clsExistData1.IsPostable = False Then

                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.BankAccountID, "BankAccountID", "", "")

                Return False

            End If

        End If

        If Len(mstrDescription) > mcintDescriptionMaxLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")

            Return False

        End If

        If Len(mstrDescription) < mcintDescriptionMinLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")

            Return False

        End If

        ' Both bounds are inclusive, and the limits are passed as text so the message can show the
        ' allowed range.
        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then

            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)

            Return False

        End If

        If Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ContactID, "ContactID", "", "")

            Return False

        End If

        ' The lookup runs only after the length test has passed, so a malformed ID never reaches
        ' prvGXContacts.
        If mstrContactID <> String.Empty Then

            If GetContact() Is Nothing Then

                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.ContactID, "ContactID", "", "")

                Return False

            End If

        End If

        If Len(mstrPSAContactID) <> 0 And Len(mstrPSAContactID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PSAContactID, "PSAContactID", "", "")

            Return False

        End If

        If mstrPSAContactID <> String.Empty Then

            ' PSAContactID is resolved through the same contacts provider as ContactID.
            If GetPSAContact() Is Nothing Then

                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PSAContactID, "PSAContactID", "", "")

                Return False

            End If

        End If

        If Len(mstrNameAndAddress) > mcintNameAndAddressMaxLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.NameAndAddress, "NameAndAddress", "", "")

            Return False

        End If

        If Len(mstrNameAndAddress) < mcintNameAndAddressMinLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.NameAndAddress, "NameAndAddress", "", "")

            Return False

        End If

        ' The value must be in the TransactionScreen static list; it is also half of the
        ' uniqueness key checked next.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionScreen, mstrScreenEnteredWith) Then

            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.ScreenEnteredWith, "ScreenEnteredWith", "", "")

            Return False

        End If

        ' TransactionName together with ScreenEnteredWith must be unique. A stored match with a
        ' different RowID counts as a conflict, while finding this same row, as when an unchanged
        ' record is revalidated, passes.
        clsExistData = prvGXMemorizedTransactions.GetByTransactionNameScreenEnteredWith(mstrTransactionName, mstrScreenEnteredWith)

        If clsExistData IsNot Nothing AndAlso clsExistData.RowID <> mstrRowID Then

            glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.TransactionName, "TransactionName, ScreenEnteredWith", "", "")

            Return False

        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence is tested by MemorizedTransactionID, not by RowID.
        If Not prvGXMemorizedTransactions.Exists(mstrMemorizedTransactionID) Then

            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")

            Return False

        End If

        Return True

    End Function


    Public Function GetBankAccount() As clsGXAccounts

        ' Returns Nothing for an empty ID without querying the provider.
        If mstrBankAccountID = String.Empty Then Return Nothing

        Return (prvGXAccounts.GetByKey(mstrBankAccountID))

    End Function

    Public Function GetContact() As clsGXContacts

        If mstrContactID = String.Empty Then Return Nothing

        Return (prvGXContacts.GetByKey(mstrContactID))

    End Function

    Public Function GetPSAContact() As clsGXContacts

        If mstrPSAContactID = String.Empty Then Return Nothing

        Return (prvGXContacts.GetByKey(mstrPSAContactID))

    End Function


    ''' <summary>
    ''' The list key is MemorizedTransactionID, the same key that delete validation uses.
    ''' </summary>
    Public Function GetListKey() As String

        Return (mstrMemorizedTransactionID)

    End Function

    Public Function Clone() As clsGXMemorizedTransactions

        ' MemberwiseClone makes a shallow copy of all fields, including the backing fields of the
        ' auto-properties. Every field is a string, number, date or Boolean, so setting properties
        ' on the copy leaves the original unchanged.
        Return (Me.MemberwiseClone)

    End Function

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Assigns fields directly, bypassing the setters: strings are not trimmed, Nothing stays
    ''' Nothing and the amount is not rounded. RowID and MemorizedTransactionID stay empty.
    ''' </summary>
    Public Sub New(ByVal strTransactionName As String, ByVal strTransactionType As String, ByVal strReference As String, ByVal strBankAccountID As String, ByVal strDescription As String, ByVal decAmount As Decimal, ByVal strContactID As String, ByVal strPSAContactID As String, ByVal blnIsCash As Boolean, ByVal blnIsCheque As Boolean, ByVal blnIsCreditCard As Boolean, ByVal blnIsCharge As Boolean, ByVal strNameAndAddress As String, ByVal strScreenEnteredWith As String, ByVal blnPrintChecked As Boolean)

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

    End Sub

    Public Sub New()


    End Sub

#End Region

#Region "Non-Gen Properties"

    ''' <summary>
    ''' Auto-implemented properties outside the validated field set; IsValidForInsertUpdateGen never
    ''' reads them.
    ''' </summary>
    Public Property TransactionDate() As Date

    Public Property IsOpeningBalance() As Boolean

    Public Property GSTRate() As Decimal

    Public Property PSTRate() As Decimal

    Public Property PSTBasis() As String

    Public Property PSTDetail() As String

    Public Property RemittanceType() As String

    Public Property InternalNotes() As String

    Public Property ExternalNotes() As String

#End Region

#Region "Methods"

    ''' <summary>
    ''' A too-short TransactionName is reported as Transactions.ErDcMemNameRequired instead of DatagenNew.StringTooSmallForField. Other
    ''' failures keep the error set by IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then

            If glbError.ErrorCode = utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord Then

                If glbError.ErrorField = menmFields.Description Then

                    'Add additional information to the error
                    glbError.SetError(utlMsgBase.Memorized.NameMustBeUnique, "", "", "")

                End If

            ElseIf glbError.ErrorCode = utlMsgBase.DatagenNew.StringTooSmallForField Then

                ' The replacement error is set without a field id, so after remapping, callers get
                ' only the message code and not the failing field.
                If glbError.ErrorField = menmFields.TransactionName Then

                    'Add addtional Information
                    glbError.SetError(utlMsgBase.Transactions.ErDcMemNameRequired, "", "", "")

                End If

            End If

            Return False

        End If

        ' UserCheck runs only after every generated check passes; it returns True, so it adds no
        ' rule of its own.
        If Not UserCheck() Then Return False

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        ' Update applies exactly the insert rules, including the error remapping. The RowID
        ' comparison in the uniqueness check is what lets an existing record pass.
        Return (IsValidForInsert())

    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then Return False

        Return True

    End Function
    Private Function UserCheck() As Boolean

        Return True

    End Function

#End Region

End Class
End Namespace
