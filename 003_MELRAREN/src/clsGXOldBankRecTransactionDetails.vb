''' <summary>
''' Holds one legacy bank reconciliation detail line and validates it before save or delete. Setters
''' trim strings and map Nothing to String.Empty. Unlike memorized transactions, both the parent
''' transaction and the account are mandatory.
''' </summary>
Class clsGXOldBankRecTransactionDetails
    '    Type clsGXOldBankRecTransactionDetails
    '        RowID = as string
    '        OldTransactionDetailID = as string
    '        OldTransactionID = as string
    '        TransactionDetailType = as string
    '        AccountID = as string
    '        Description = as string
    '        Amount = as currency
    '        Column = as string
    '        ItemClearedOnBankRec = as string
    '    EndType

    '
    '-------------------------------------------
    '-- clsGXOldBankRecTransactionDetails --
    '-------------------------------------------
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
    Protected mstrOldTransactionDetailID As String = String.Empty
    '* Property returns a String
    Public Property OldTransactionDetailID() As String
        Get
            OldTransactionDetailID = mstrOldTransactionDetailID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrOldTransactionDetailID = String.Empty Else mstrOldTransactionDetailID = value.Trim
        End Set
    End Property
    Protected mstrOldTransactionID As String = String.Empty
    '* Property returns a String
    Public Property OldTransactionID() As String
        Get
            OldTransactionID = mstrOldTransactionID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrOldTransactionID = String.Empty Else mstrOldTransactionID = value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing rather than String.Empty until assigned.
    ''' </summary>
    Protected mstrTransactionDetailType As String
    '* Property returns a String
    Public Property TransactionDetailType() As String
        Get
            TransactionDetailType = mstrTransactionDetailType
        End Get
        Set(value As String)
            If value Is Nothing Then mstrTransactionDetailType = String.Empty Else mstrTransactionDetailType = value.Trim
        End Set
    End Property
    Protected mstrAccountID As String = String.Empty
    '* Property returns a String
    Public Property AccountID() As String
        Get
            AccountID = mstrAccountID
        End Get
        Set(value As String)
            If value Is Nothing Then mstrAccountID = String.Empty Else mstrAccountID = value.Trim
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
            ' Rounded to four places with the default to-even rule, as for memorized transactions.
            mdecAmount = Math.Round(value, 4)
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing rather than String.Empty until assigned.
    ''' </summary>
    Protected mstrColumn As String
    '* Property returns a String
    Public Property [Column]() As String
        Get
            Column = mstrColumn
        End Get
        Set(value As String)
            If value Is Nothing Then mstrColumn = String.Empty Else mstrColumn = value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing rather than String.Empty until assigned.
    ''' </summary>
    Protected mstrItemClearedOnBankRec As String
    '* Property returns a String
    Public Property ItemClearedOnBankRec() As String
        Get
            ItemClearedOnBankRec = mstrItemClearedOnBankRec
        End Get
        Set(value As String)
            If value Is Nothing Then mstrItemClearedOnBankRec = String.Empty Else mstrItemClearedOnBankRec = value.Trim
        End Set
    End Property

    '
    ' Validation routines
    '
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    ''' <summary>
    ''' Amounts here cannot be negative: 0 to 99,999,999.99 inclusive, so -0.01 fails the range
    ''' check.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = 0D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

    '
    'Possible error values
    'OldTransactionDetailID: -1175107497	MELRAREN_STRING_NOT_GUID	'Is not a GUID
    'OldTransactionID:  -1175107497	MELRAREN_STRING_NOT_GUID	'Is not a GUID
    '                    1067296858	MELRAREN_BLANK_LOCAL_FK	'Is blank
    'TransactionDetailType: -1443298289	MELRAREN_UNKNOWN_ST_VALUE	'Is invalid
    'AccountID:         -1175107497	MELRAREN_STRING_NOT_GUID	'Is not a GUID
    '                    1067296858	MELRAREN_BLANK_LOCAL_FK	'Is blank
    'Description:        1183093767	MELRAREN_STRING_TOO_LONG	'Is too long
    '                    -474765871	MELRAREN_STRING_TOO_SHORT	'Is too short
    '

    ''' <summary>
    ''' General validation code used by IsValidForInsert and IsValidForUpdate
    ''' </summary>
    ''' <returns>True if valid</returns>
    ''' <remarks>General (valid for insert or update)</remarks>
    Public Function IsValidForInsertUpdateGen() As Boolean
        'RowID US - GUID
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return (False)
        End If

        'OldTransactionDetailID US - GUID
        If Len(mstrOldTransactionDetailID) <> 0 And Len(mstrOldTransactionDetailID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.OldTransactionDetailID, "OldTransactionDetailID", "", "")
            Return (False)
        End If

        'OldTransactionID M - GUID - Field exists
        If Len(mstrOldTransactionID) <> 0 And Len(mstrOldTransactionID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.OldTransactionID, "OldTransactionID", "", "")
            Return (False)
        End If
        If mstrOldTransactionID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.OldTransactionID, "OldTransactionID", "", "")
            Return (False)
        ElseIf GetOldTransaction() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.OldTransactionID, "OldTransactionID", "", "")
            Return (False)
        End If

        'TransactionDetailType M - ST
        If Not mgrGXStatic.StExists(genmSStatic.TransactionDetailType, mstrTransactionDetailType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TransactionDetailType, "TransactionDetailType", "", "")
            Return (False)
        End If

        'AccountID M - GUID - Field exists
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID", "", "")
            Return (False)
        End If
        If mstrAccountID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccountID, "AccountID", "", "")
            Return (False)
        Else
            'Special key verification : AccountID must be postable in accounts
            Dim objAccount As clsGXAccounts = GetAccount()
            If objAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID", "", "")
                Return (False)
            ElseIf Not objAccount.IsPostable Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID", "", "")
                Return (False)
            End If
        End If

        'Description CR - Length
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return (False)
        End If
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

        'Column M - ST
        If Not mgrGXStatic.StExists(genmSStatic.Column, mstrColumn) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.Column, "Column", "", "")
            Return (False)
        End If

        'ItemClearedOnBankRec M - ST
        If Not mgrGXStatic.StExists(genmSStatic.BankRecCleared, mstrItemClearedOnBankRec) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.ItemClearedOnBankRec, "ItemClearedOnBankRec", "", "")
            Return (False)
        End If

        Return (True)
    End Function

    ''' <summary>
    ''' General validation code used by IsValidForDelete
    ''' </summary>
    ''' <returns>True if valid</returns>
    ''' <remarks>General (valid for delete)</remarks>
    Protected Function IsValidForDeleteGen() As Boolean
        ' Deletion only requires the detail ID to exist; no other field is checked.
        If prvGXOldBankRecTransactionDetails.Exists(mstrOldTransactionDetailID) = False Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return (False)
        End If

        Return (True)
    End Function

    '
    ' Methods to retrieve linked records
    '
    ''' <summary>
    ''' Get old transaction corresponding to key
    ''' </summary>
    ''' <returns>Record or Nothing</returns>
    ''' <remarks>Absent or M (key field)</remarks>
    Public Function GetOldTransaction() As clsGXOldBankRecTransactions
        ' An empty key returns Nothing without a lookup, so Nothing means either no key or no
        ' matching transaction.
        If mstrOldTransactionID = String.Empty Then
            Return (Nothing)
        End If
        Return (prvGXOldBankRecTransactions.GetByKey(mstrOldTransactionID))
    End Function

    ''' <summary>
    ''' Get account corresponding to key
    ''' </summary>
    ''' <returns>Record or Nothing</returns>
    ''' <remarks>Absent or M (key field)</remarks>
    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = String.Empty Then
            Return (Nothing)
        End If
        Return (prvGXAccounts.GetByKey(mstrAccountID))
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
        Return (mstrOldTransactionDetailID)
    End Function

    ''' <summary>
    ''' Clone (shallow copy) object
    ''' </summary>
    ''' <returns>Shallow copy of object</returns>
    ''' <remarks>Used for undelete support, possibly more</remarks>
    Public Function Clone() As clsGXOldBankRecTransactionDetails
        ' All fields are strings or a Decimal, so the shallow copy shares no mutable state with
        ' the original.
        Return (DirectCast(MemberwiseClone(), clsGXOldBankRecTransactionDetails))
    End Function

    '
    ' Basic constructors
    '
    ''' <summary>
    ''' Constructor by insert fields
    ''' </summary>
    ''' <remarks>Provided in case we need to add record in code</remarks>
    Public Sub New(strOldTransactionID As String, strTransactionDetailType As String, strAccountID As String, strDescription As String, decAmount As Decimal, strColumn As String, strItemClearedOnBankRec As String)
        ' Arguments are stored as given, with no trimming, Nothing replacement or rounding. RowID
        ' and OldTransactionDetailID stay empty.
        mstrOldTransactionID = strOldTransactionID
        mstrTransactionDetailType = strTransactionDetailType
        mstrAccountID = strAccountID
        mstrDescription = strDescription
        mdecAmount = decAmount
        mstrColumn = strColumn
        mstrItemClearedOnBankRec = strItemClearedOnBankRec
    End Sub

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    ''' <remarks>Initializes empty object</remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Validation before insert
    ''' </summary>
    ''' <returns>True if valid</returns>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return (False)
        End If

        Return (True)
    End Function

    ''' <summary>
    ''' Validation before update
    ''' </summary>
    ''' <returns>True if valid</returns>
    Public Function IsValidForUpdate() As Boolean
        ' Updates apply exactly the insert rules; this class remaps no error codes.
        If Not IsValidForInsertUpdateGen() Then
            Return (False)
        End If

        Return (True)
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

    '
    ' Enum to designate variable represented by alphanumprn_id in alphanumprn.xml
    ' With menmFields.fieldname instead of a number, it enables OnError with the field name
    '
    ' Suggested string to display to user is in comment at end of line
    '
    Friend Enum menmFields As Integer
        ''' <summary>
        ''' These numbers identify the field in an error and follow directly after those of
        ''' clsGXMemorizedTransactions.
        ''' </summary>
        RowID = 462
        OldTransactionDetailID = 463
        OldTransactionID = 464 'Old transaction
        TransactionDetailType = 465 'Type
        AccountID = 466 'Account
        Description = 467 'Description
        Amount = 468 'Amount
        [Column] = 469 'Column
        ItemClearedOnBankRec = 470 'Cleared on bank reconciliation
    End Enum

End Class
