Namespace AEDB
Friend Class clsGXOldBankRecTransactionDetails

    'Primary key fields
    Protected mstrRowID As String = String.Empty
    ''' <summary>
    ''' This ID is the one GetListKey returns and the one the delete check looks up.
    ''' </summary>
    Protected mstrOldTransactionDetailID As String = String.Empty
    'Other fields
    Protected mstrOldTransactionID As String = String.Empty
    ''' <summary>
    ''' This field has no initializer and holds Nothing until it is assigned, like mstrColumn and
    ''' mstrItemClearedOnBankRec.
    ''' </summary>
    Protected mstrTransactionDetailType As String
    Protected mstrAccountID As String = String.Empty
    Protected mstrDescription As String = String.Empty
    ''' <summary>
    ''' This field starts at 0, which lies inside the valid amount range of 0 to 99999999.99.
    ''' </summary>
    Protected mdecAmount As Decimal
    Protected mstrColumn As String
    Protected mstrItemClearedOnBankRec As String

    'Constants
    Friend Const mcintDescriptionMinLength As Integer = 1
    ''' <summary>
    ''' Lengths are counted after the setter's trim.
    ''' </summary>
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcdecAmountMinValue As Decimal = 0D
    ''' <summary>
    ''' The two-decimal limit is compared against a value that may carry up to four decimals.
    ''' </summary>
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

    'Enumerations
    Friend Enum menmFields
        ''' <summary>
        ''' The members after RowID count up from 466: Amount is 472 and ItemClearedOnBankRec is
        ''' 474. Reordering the members changes the field codes that glbError reports.
        ''' </summary>
        RowID = 466
        OldTransactionDetailID
        OldTransactionID
        TransactionDetailType
        AccountID
        Description
        Amount
        Column
        ItemClearedOnBankRec
    End Enum

#Region "Gen properties"

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)

            ' Nothing becomes an empty string and other values are trimmed. A value made only of
            ' spaces is stored as empty, which the GUID-length check treats as absent.
            If Value Is Nothing Then

                mstrRowID = String.Empty

            Else

                mstrRowID = Value.Trim

            End If

        End Set
    End Property

    Public Property OldTransactionDetailID() As String
        Get
            Return mstrOldTransactionDetailID
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrOldTransactionDetailID = String.Empty

            Else

                mstrOldTransactionDetailID = Value.Trim

            End If

        End Set
    End Property

    Public Property OldTransactionID() As String
        Get
            Return mstrOldTransactionID
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrOldTransactionID = String.Empty

            Else

                mstrOldTransactionID = Value.Trim

            End If

        End Set
    End Property

    Public Property TransactionDetailType() As String
        Get
            Return mstrTransactionDetailType
        End Get
        Set(ByVal Value As String)

            ' Assigning Nothing here stores an empty string, unlike the initial Nothing the field
            ' holds. That empty string is what mgrGXStatic.StExists then receives.
            If Value Is Nothing Then

                mstrTransactionDetailType = String.Empty

            Else

                mstrTransactionDetailType = Value.Trim

            End If

        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrAccountID = String.Empty

            Else

                mstrAccountID = Value.Trim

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
            ' The value returned is whatever the setter rounded to four decimal places, or the
            ' constructor's raw argument if no setter was used.
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)

            ' Kept to four decimal places with banker's rounding: 0.00005 becomes 0.0000 and
            ' 0.00015 becomes 0.0002.
            mdecAmount = Math.Round(Value, 4)

        End Set
    End Property

    Public Property Column() As String
        Get
            Return mstrColumn
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrColumn = String.Empty

            Else

                mstrColumn = Value.Trim

            End If

        End Set
    End Property

    Public Property ItemClearedOnBankRec() As String
        Get
            Return mstrItemClearedOnBankRec
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrItemClearedOnBankRec = String.Empty

            Else

                mstrItemClearedOnBankRec = Value.Trim

            End If

        End Set
    End Property

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, so only one error is recorded
    ''' through glbError.SetError and it names the earliest failing field. Every key, lookup,
    ''' static-list, length and range rule must pass for True. IsValidForInsert and IsValidForUpdate
    ''' both depend on this method.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim clsExistData As clsGXAccounts
        ' Only the length is tested, never the characters, so any 36-character string passes and
        ' an empty value skips the check. Len of Nothing is 0 in Visual Basic. For example, "abc"
        ' has length 3 and is rejected with GuidValueInvalid.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")

            Return False

        End If

        If Len(mstrOldTransactionDetailID) <> 0 And Len(mstrOldTransactionDetailID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.OldTransactionDetailID, "OldTransactionDetailID", "", "")

            Return False

        End If

        If Len(mstrOldTransactionID) <> 0 And Len(mstrOldTransactionID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.OldTransactionID, "OldTransactionID", "", "")

            Return False

        End If

        ' The parent transaction is required here, although clsGXOldBankRecTransactions allows its
        ' own ID to be empty. The length check above runs first, so a malformed ID reports
        ' DatagenNew.GuidValueInvalid rather than DatagenNew.ForeignKeyRequired.
        If mstrOldTransactionID = String.Empty Then

            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.OldTransactionID, "OldTransactionID", "", "")

            Return False

        End If

        ' GetOldTransaction looks the parent up by key. A well-formed ID with no stored record
        ' returns Nothing and is reported as ForeignRecordMissing.
        If (GetOldTransaction() Is Nothing) Then

            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.OldTransactionID, "OldTransactionID", "", "")

            Return False

        End If

        ' TransactionDetailType is checked here, before any account rule. A record with a bad type
        ' and a missing account therefore reports the type error.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionDetailType, mstrTransactionDetailType) Then

            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TransactionDetailType, "TransactionDetailType", "", "")

            Return False

        End If

        ' The same length-only rule used for the other keys is applied to the account before it is
        ' required and looked up.
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID", "", "")

            Return False

        End If

        ' The account is required. Unlike the bank account on memorized transactions, any type
        ' code is accepted as long as the account exists and is postable.
        If mstrAccountID = String.Empty Then

            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccountID, "AccountID", "", "")

            Return False

        End If

        ' A single lookup serves both the existence test and the IsPostable test below, so the
        ' account is fetched only once per validation.
        clsExistData = GetAccount()

        If clsExistData Is Nothing Then

            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID", "", "")

            Return False

        End If

        If clsExistData.IsPostable = False Then

            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID", "", "")

            Return False

        End If

        ' The maximum is tested before the minimum. Because the Description setter trims, a value
        ' of only spaces becomes empty and fails the minimum of 1 character. A value of 51
        ' characters fails the maximum of 50.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")

            Return False

        End If

        If Len(mstrDescription) < mcintDescriptionMinLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")

            Return False

        End If

        ' Detail amounts cannot be negative: the allowed range is 0 to 99999999.99.
        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then

            ' The limits are passed as text for the message, here "0" and "99999999.99". Because
            ' the setter keeps four decimals, 99999999.994 is stored unchanged and fails this
            ' check.
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)

            Return False

        End If

        ' Column and ItemClearedOnBankRec must each be a value from their own static setting list.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Column, mstrColumn) Then

            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.Column, "Column", "", "")

            Return False

        End If

        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.BankRecCleared, mstrItemClearedOnBankRec) Then

            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.ItemClearedOnBankRec, "ItemClearedOnBankRec", "", "")

            Return False

        End If

        Return True

    End Function

    ''' <summary>
    ''' This method is reached only through IsValidForDelete. It checks only that the record is
    ''' present and applies none of the field rules above.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence for delete is looked up by OldTransactionDetailID, the key GetListKey returns,
        ' not by RowID.
        If Not prvGXOldBankRecTransactionDetails.Exists(mstrOldTransactionDetailID) Then

            ' Unlike the field errors, this call passes no field code from menmFields.
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")

            Return False

        End If

        Return True

    End Function


    Public Function GetOldTransaction() As clsGXOldBankRecTransactions

        ' An empty ID returns Nothing without asking prvGXOldBankRecTransactions. Validation
        ' rejects empty IDs before this point, so there the Nothing result only means the record
        ' is missing.
        If mstrOldTransactionID = String.Empty Then Return Nothing

        Return (prvGXOldBankRecTransactions.GetByKey(mstrOldTransactionID))

    End Function

    Public Function GetAccount() As clsGXAccounts

        ' The account lookup mirrors GetOldTransaction: an empty ID short-circuits to Nothing and
        ' any other value goes to prvGXAccounts.GetByKey.
        If mstrAccountID = String.Empty Then Return Nothing

        Return (prvGXAccounts.GetByKey(mstrAccountID))

    End Function


    ''' <summary>
    ''' The list key is OldTransactionDetailID, not RowID. Two details that share a RowID but differ
    ''' in this ID are therefore keyed apart.
    ''' </summary>
    Public Function GetListKey() As String

        Return (mstrOldTransactionDetailID)

    End Function

    ''' <summary>
    ''' All fields are strings or value types, so the shallow copy does not share mutable state with
    ''' the original.
    ''' </summary>
    Public Function Clone() As clsGXOldBankRecTransactionDetails

        Return (Me.MemberwiseClone)

    End Function

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Values are stored untrimmed, Nothing is kept, and the amount is not rounded. RowID and
    ''' OldTransactionDetailID stay empty.
    ''' </summary>
    Public Sub New(ByVal strOldTransactionID As String, ByVal strTransactionDetailType As String, ByVal strAccountID As String, ByVal strDescription As String, ByVal decAmount As Decimal, ByVal strColumn As String, ByVal strItemClearedOnBankRec As String)

        ' Assigning the fields directly skips the setters. For example, " abc " keeps its spaces
        ' and Len counts them during validation until a setter is used.
        mstrOldTransactionID = strOldTransactionID
        mstrTransactionDetailType = strTransactionDetailType
        mstrAccountID = strAccountID
        mstrDescription = strDescription
        ' An amount of 1.23456 is kept as given here, whereas assigning it through Amount stores
        ' 1.2346.
        mdecAmount = decAmount
        mstrColumn = strColumn
        mstrItemClearedOnBankRec = strItemClearedOnBankRec

    End Sub

    ''' <summary>
    ''' After this constructor, TransactionDetailType, Column and ItemClearedOnBankRec are still
    ''' Nothing and Amount is 0, which already satisfies the amount range. Each field still needs a
    ''' value that its static list accepts before validation can succeed.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Insert adds no rules beyond the shared ones, so its result equals IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Update uses exactly the same rules as insert.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Delete validity depends only on whether a stored record has this detail's
    ''' OldTransactionDetailID.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then Return False

        Return True

    End Function
#End Region

End Class
End Namespace
