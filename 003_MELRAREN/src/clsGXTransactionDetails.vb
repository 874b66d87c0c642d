' Holds one detail row of a transaction as trimmed strings, rounded decimals and flags. It checks
' the row before it is inserted, updated or deleted, and turns its foreign keys into related
' objects. The property setters clean input as it arrives: Nothing becomes an empty string and
' decimals are rounded. The constructors write the fields directly and skip that cleaning.
' IsValidForInsert and IsValidForUpdate first run the field checks in IsValidForInsertUpdateGen
' and only then the business rules in UserCheck, which depends on the transaction and account
' lookups having already succeeded. Each failure records one error in glbError, usually tagged
' with a menmFields value, and returns False at the first problem found.
Option Strict Off
Option Explicit On

''' <summary>
''' Row object whose state lives in the Protected fields below, one per public property. A subclass
''' can read and write those fields directly, which skips the trimming and rounding the setters
''' apply.
''' </summary>
Friend Class clsGXTransactionDetails
    ''' <summary>
    ''' Key fields like this one hold a 36-character identifier string or are empty.
    ''' IsValidForInsertUpdateGen rejects any other length.
    ''' </summary>
    Protected mstrRowID As String
    Protected mstrTransactionDetailID As String
    ''' <summary>
    ''' Required key. An empty value, or one that the transaction lookup cannot find, fails
    ''' validation. Together with DetailRowOrder it must also be unique across detail rows.
    ''' </summary>
    Protected mstrTransactionID As String
    Protected mstrTransactionDetailType As String
    ''' <summary>
    ''' Required key. It must resolve to an account that reports IsPostable, and UserCheck compares
    ''' it with several configured account settings.
    ''' </summary>
    Protected mstrAccountID As String
    Protected mstrContactID As String
    Protected mstrDescription As String
    ''' <summary>
    ''' Kept to three decimal places by its setter. Validation limits it to 0 through 99999999.999.
    ''' </summary>
    Protected mdecQuantity As Decimal
    Protected mstrQuantityLabel As String
    ''' <summary>
    ''' Amount must stay between 0 and 99999999.99, so its sign is carried by mstrColumn rather than
    ''' by the number. SetAmountAndColumn moves a negative sign into the column.
    ''' </summary>
    Protected mdecAmount As Decimal
    ''' <summary>
    ''' The Screen amounts and the GST and PST amounts may be negative. ScreenAmount is the only one
    ''' validated with four decimal places instead of two.
    ''' </summary>
    Protected mdecScreenAmount As Decimal
    Protected mdecGSTAmount As Decimal
    Protected mdecScreenGSTAmount As Decimal
    Protected mdecPSTAmount As Decimal
    Protected mdecScreenPSTAmount As Decimal
    ''' <summary>
    ''' PSTUsed, ScreenPSTUsed and GSTUsed are always checked against static code lists, even when
    ''' empty. The default constructor starts each of them at N.
    ''' </summary>
    Protected mstrPSTUsed As String
    Protected mstrScreenPSTUsed As String
    Protected mblnScreenPSTChecked As Boolean
    Protected mstrGSTUsed As String
    ''' <summary>
    ''' Checked against the TaxesColumnTrans list only when it is not empty.
    ''' </summary>
    Protected mstrTaxCode As String
    ''' <summary>
    ''' Must lie between 1 and 99999999 and be unique within its TransactionID. IsValidForInsert
    ''' attaches it to generic errors as the error row.
    ''' </summary>
    Protected mintDetailRowOrder As Integer
    Protected mintDetailRowGroup As Integer
    ''' <summary>
    ''' Optional link to another detail row. A row that others name as their parent cannot be
    ''' deleted.
    ''' </summary>
    Protected mstrDetailRowParentID As String
    ''' <summary>
    ''' The values H and M switch on extra detail-type and account-type rules in UserCheck.
    ''' </summary>
    Protected mstrDetailRowType As String
    Protected mstrGSTRemittanceID As String
    Protected mstrPSTRemittanceID As String
    ''' <summary>
    ''' Compared with a default column to decide the sign in QuantitySigned, AmountSigned and the
    ''' sync overpayment check.
    ''' </summary>
    Protected mstrColumn As String
    Protected mstrCapitalAssetID As String
    Protected mstrInventoryTransactionType As String
    Protected mstrAgriStabilityCommodityID As String
    ''' <summary>
    ''' Optional link to the detail row this one reverses. A row referenced this way cannot be
    ''' deleted.
    ''' </summary>
    Protected mstrTransactionDetailIDBeingReversed As String
    ''' <summary>
    ''' Required for detail types H and Y and rejected for every other type.
    ''' </summary>
    Protected mstrTransactionIDBeingPaidOff As String
    Protected mstrItemClearedOnBankRec As String

    ''' <summary>
    ''' Length limits applied by IsValidForInsertUpdateGen. A Description set through its property
    ''' is trimmed first, so a description of only spaces becomes empty and fails the minimum of 1.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 500
    ''' <summary>
    ''' A length is never negative, so the QuantityLabel minimum of 0 never rejects a value. Only
    ''' the 10-character maximum has any effect.
    ''' </summary>
    Friend Const mcintQuantityLabelMinLength As Integer = 0
    Friend Const mcintQuantityLabelMaxLength As Integer = 10
    ''' <summary>
    ''' Integer ranges for the row order and row group. A row order of 0, which is where the default
    ''' constructor leaves it, fails the minimum of 1, while a group of 0 is allowed.
    ''' </summary>
    Friend Const mcintDetailRowOrderMinValue As Integer = 1
    Friend Const mcintDetailRowOrderMaxValue As Integer = 99999999
    Friend Const mcintDetailRowGroupMinValue As Integer = 0
    Friend Const mcintDetailRowGroupMaxValue As Integer = 99999999

    ' Define the enum so the items in the collection can be referenced by something more meaningful than a number.
    Friend Enum menmFields As Integer
        ''' <summary>
        ''' These numbers are passed to glbError.SetError to identify the failing field.
        ''' IsValidForInsert casts glbError.ErrorField back to this enum to recognise a Description
        ''' failure, so changing a value changes what callers receive.
        ''' </summary>
        RowID = 726
        TransactionDetailID = 727
        TransactionID = 728
        TransactionDetailType = 729
        AccountID = 730
        ContactID = 731
        Description = 732
        Quantity = 733
        QuantityLabel = 734
        Amount = 735
        ScreenAmount = 736
        GSTAmount = 737
        ScreenGSTAmount = 738
        PSTAmount = 739
        ScreenPSTAmount = 740
        PSTUsed = 741
        ScreenPSTUsed = 742
        ScreenPSTChecked = 743
        GSTUsed = 744
        TaxCode = 745
        DetailRowOrder = 746
        DetailRowGroup = 747
        DetailRowParentID = 748
        DetailRowType = 749
        GSTRemittanceID = 750
        PSTRemittanceID = 751
        Column = 752
        CapitalAssetID = 753
        InventoryTransactionType = 754
        AgriStabilityCommodityID = 755
        TransactionDetailIDBeingReversed = 756
        TransactionIDBeingPaidOff = 757
        ItemClearedOnBankRec = 758
    End Enum

    ''' <summary>
    ''' Every string setter in this class follows the same pattern: Nothing becomes String.Empty and
    ''' anything else is trimmed. For example, "  abc " is stored as "abc".
    ''' </summary>
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal value As String)
            ' Leaving early here keeps value.Trim from being called on Nothing, which would throw
            ' a NullReferenceException.
            If value Is Nothing Then
                mstrRowID = String.Empty
                Exit Property
            End If
            mstrRowID = value.Trim
        End Set
    End Property

    Public Property TransactionDetailID() As String
        Get
            TransactionDetailID = mstrTransactionDetailID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTransactionDetailID = String.Empty
                Exit Property
            End If
            mstrTransactionDetailID = value.Trim
        End Set
    End Property

    Public Property TransactionID() As String
        Get
            TransactionID = mstrTransactionID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTransactionID = String.Empty
                Exit Property
            End If
            mstrTransactionID = value.Trim
        End Set
    End Property

    Public Property TransactionDetailType() As String
        Get
            TransactionDetailType = mstrTransactionDetailType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTransactionDetailType = String.Empty
                Exit Property
            End If
            mstrTransactionDetailType = value.Trim
        End Set
    End Property

    Public Property AccountID() As String
        Get
            AccountID = mstrAccountID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrAccountID = String.Empty
                Exit Property
            End If
            mstrAccountID = value.Trim
        End Set
    End Property

    Public Property ContactID() As String
        Get
            ContactID = mstrContactID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrContactID = String.Empty
                Exit Property
            End If
            mstrContactID = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Trimming happens before validation, so the 1 to 500 length check measures the trimmed text,
    ''' not what the user typed.
    ''' </summary>
    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrDescription = String.Empty
                Exit Property
            End If
            mstrDescription = value.Trim
        End Set
    End Property


    ''' <summary>
    ''' Decimal.Round without a mode argument rounds a midpoint to the even digit. So 1.2345 becomes
    ''' 1.234 and 1.2355 becomes 1.236.
    ''' </summary>
    Public Property Quantity() As Decimal
        Get
            Quantity = mdecQuantity
        End Get
        Set(ByVal value As Decimal)
            mdecQuantity = System.Decimal.Round(value, 3)
        End Set
    End Property


    Public Property QuantityLabel() As String
        Get
            QuantityLabel = mstrQuantityLabel
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrQuantityLabel = String.Empty
                Exit Property
            End If
            mstrQuantityLabel = value.Trim
        End Set
    End Property


    ''' <summary>
    ''' Rounds to four places; for example 12.34567 becomes 12.3457. IsValidForInsertUpdateGen still
    ''' passes 2 to utlCmn.CheckDecimals for Amount, so the stored places meet that separate check.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Amount = mdecAmount
        End Get
        Set(ByVal value As Decimal)
            mdecAmount = System.Decimal.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Rounded to four places here, and the validator passes 4 to CheckDecimals for this field, so
    ''' the two agree.
    ''' </summary>
    Public Property ScreenAmount() As Decimal
        Get
            ScreenAmount = mdecScreenAmount
        End Get
        Set(ByVal value As Decimal)
            mdecScreenAmount = System.Decimal.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' The GST and PST amounts, plain and Screen, are all rounded to four places here, while their
    ''' validation passes 2 to CheckDecimals.
    ''' </summary>
    Public Property GSTAmount() As Decimal
        Get
            GSTAmount = mdecGSTAmount
        End Get
        Set(ByVal value As Decimal)
            mdecGSTAmount = System.Decimal.Round(value, 4)
        End Set
    End Property

    Public Property ScreenGSTAmount() As Decimal
        Get
            ScreenGSTAmount = mdecScreenGSTAmount
        End Get
        Set(ByVal value As Decimal)
            mdecScreenGSTAmount = System.Decimal.Round(value, 4)
        End Set
    End Property

    Public Property PSTAmount() As Decimal
        Get
            PSTAmount = mdecPSTAmount
        End Get
        Set(ByVal value As Decimal)
            mdecPSTAmount = System.Decimal.Round(value, 4)
        End Set
    End Property

    Public Property ScreenPSTAmount() As Decimal
        Get
            ScreenPSTAmount = mdecScreenPSTAmount
        End Get
        Set(ByVal value As Decimal)
            mdecScreenPSTAmount = System.Decimal.Round(value, 4)
        End Set
    End Property

    Public Property PSTUsed() As String
        Get
            PSTUsed = mstrPSTUsed
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrPSTUsed = String.Empty
                Exit Property
            End If
            mstrPSTUsed = value.Trim
        End Set
    End Property

    Public Property ScreenPSTUsed() As String
        Get
            ScreenPSTUsed = mstrScreenPSTUsed
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrScreenPSTUsed = String.Empty
                Exit Property
            End If
            mstrScreenPSTUsed = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. No validation rule reads this flag.
    ''' </summary>
    Public Property ScreenPSTChecked() As Boolean
        Get
            ScreenPSTChecked = mblnScreenPSTChecked
        End Get
        Set(ByVal value As Boolean)
            mblnScreenPSTChecked = value
        End Set
    End Property


    Public Property GSTUsed() As String
        Get
            GSTUsed = mstrGSTUsed
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrGSTUsed = String.Empty
                Exit Property
            End If
            mstrGSTUsed = value.Trim
        End Set
    End Property

    Public Property TaxCode() As String
        Get
            TaxCode = mstrTaxCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTaxCode = String.Empty
                Exit Property
            End If
            mstrTaxCode = value.Trim
        End Set
    End Property


    ''' <summary>
    ''' The integer setters store the value unchanged. The 1 to 99999999 range is enforced only when
    ''' the row is validated.
    ''' </summary>
    Public Property DetailRowOrder() As Integer
        Get
            DetailRowOrder = mintDetailRowOrder
        End Get
        Set(ByVal value As Integer)
            mintDetailRowOrder = value
        End Set
    End Property


    ''' <summary>
    ''' UserCheck reports its errors against this group number, while IsValidForInsert tags generic
    ''' failures with DetailRowOrder instead.
    ''' </summary>
    Public Property DetailRowGroup() As Integer
        Get
            DetailRowGroup = mintDetailRowGroup
        End Get
        Set(ByVal value As Integer)
            mintDetailRowGroup = value
        End Set
    End Property


    Public Property DetailRowParentID() As String
        Get
            DetailRowParentID = mstrDetailRowParentID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrDetailRowParentID = String.Empty
                Exit Property
            End If
            mstrDetailRowParentID = value.Trim
        End Set
    End Property

    Public Property DetailRowType() As String
        Get
            DetailRowType = mstrDetailRowType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrDetailRowType = String.Empty
                Exit Property
            End If
            mstrDetailRowType = value.Trim
        End Set
    End Property


    Public Property GSTRemittanceID() As String
        Get
            GSTRemittanceID = mstrGSTRemittanceID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrGSTRemittanceID = String.Empty
                Exit Property
            End If
            mstrGSTRemittanceID = value.Trim
        End Set
    End Property


    Public Property PSTRemittanceID() As String
        Get
            PSTRemittanceID = mstrPSTRemittanceID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrPSTRemittanceID = String.Empty
                Exit Property
            End If
            mstrPSTRemittanceID = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Setting the column alone changes the sign that AmountSigned and QuantitySigned report. Use
    ''' SetAmountAndColumn to set it together with a signed amount.
    ''' </summary>
    Public Property Column() As String
        Get
            Column = mstrColumn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrColumn = String.Empty
                Exit Property
            End If
            mstrColumn = value.Trim
        End Set
    End Property

    Public Property CapitalAssetID() As String
        Get
            CapitalAssetID = mstrCapitalAssetID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrCapitalAssetID = String.Empty
                Exit Property
            End If
            mstrCapitalAssetID = value.Trim
        End Set
    End Property


    Public Property InventoryTransactionType() As String
        Get
            InventoryTransactionType = mstrInventoryTransactionType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrInventoryTransactionType = String.Empty
                Exit Property
            End If
            mstrInventoryTransactionType = value.Trim
        End Set
    End Property

    Public Property AgriStabilityCommodityID() As String
        Get
            AgriStabilityCommodityID = mstrAgriStabilityCommodityID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrAgriStabilityCommodityID = String.Empty
                Exit Property
            End If
            mstrAgriStabilityCommodityID = value.Trim
        End Set
    End Property


    ''' <summary>
    ''' Only the length and existence of the referenced detail row are checked. Any row referencing
    ''' another this way blocks deletion of the referenced row.
    ''' </summary>
    Public Property TransactionDetailIDBeingReversed() As String
        Get
            TransactionDetailIDBeingReversed = mstrTransactionDetailIDBeingReversed
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTransactionDetailIDBeingReversed = String.Empty
                Exit Property
            End If
            mstrTransactionDetailIDBeingReversed = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' UserCheck requires this for detail types H and Y and forbids it for all others. It also
    ''' reads the referenced transaction to test whether that transaction is itself a reversal.
    ''' </summary>
    Public Property TransactionIDBeingPaidOff() As String
        Get
            TransactionIDBeingPaidOff = mstrTransactionIDBeingPaidOff
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTransactionIDBeingPaidOff = String.Empty
                Exit Property
            End If
            mstrTransactionIDBeingPaidOff = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Always checked against the BankRecCleared list. The default constructor starts it at N.
    ''' </summary>
    Public Property ItemClearedOnBankRec() As String
        Get
            ItemClearedOnBankRec = mstrItemClearedOnBankRec
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrItemClearedOnBankRec = String.Empty
                Exit Property
            End If
            mstrItemClearedOnBankRec = value.Trim
        End Set
    End Property


    ''' <summary>
    ''' Checks the fields in declaration order and stops at the first failure, so glbError holds one
    ''' error that IsValidForInsert can refine. It covers identifier length, required and optional
    ''' keys that must resolve through the Get functions, static code lists, string lengths, numeric
    ''' ranges and decimal places. Last comes uniqueness of TransactionID plus DetailRowOrder. The
    ''' store is read once for each non-empty key and once more for that uniqueness query.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Used only for the uniqueness query at the end.
        Dim objTest As clsGXTransactionDetails = Nothing

        ' Pattern repeated for each key: only the length is tested. An empty value passes, any
        ' 36-character string passes, and a 35-character value fails with GuidValueInvalid. Len
        ' returns 0 for Nothing, so a field left Nothing by a constructor counts as empty.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If Len(mstrTransactionDetailID) <> 0 And Len(mstrTransactionDetailID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
            Return False
        End If

        ' Required-key variant. Length is checked first, then emptiness, then existence. Because
        ' of this order an empty value reports ForeignKeyRequired rather than a missing record.
        If Len(mstrTransactionID) <> 0 And Len(mstrTransactionID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        ElseIf mstrTransactionID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        ElseIf GetTransaction() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If

        ' Code fields are checked by asking mgrGXStatic.StExists about the value in a named static
        ' list. This one runs even when the value is empty, so an empty detail type passes only if
        ' StExists accepts it.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionDetailType, mstrTransactionDetailType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TransactionDetailType, "TransactionDetailType", "", "")
            Return False
        End If

        ' AccountID is required like TransactionID. It must also resolve and be postable.
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID", "", "")
            Return False
        ElseIf mstrAccountID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccountID, "AccountID", "", "")
            Return False
        Else
            Dim objAccount As clsGXAccounts = GetAccount()

            If objAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID", "", "")
                Return False
            ElseIf Not objAccount.IsPostable Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If
        End If

        ' Optional-key variant: an empty ContactID is accepted with no lookup. UserCheck can still
        ' demand a contact for some detail types.
        If Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ContactID, "ContactID", "", "")
            Return False
        ElseIf mstrContactID <> String.Empty Then
            If GetContact() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.ContactID, "ContactID", "", "")
                Return False
            End If
        End If

        ' The maximum is checked before the minimum. An empty description fails with
        ' StringTooSmallForField, which IsValidForInsert replaces with its own memo message.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return False
        ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        ' The minimum and maximum are passed as message arguments so the error can show the
        ' allowed range.
        If mdecQuantity < mcdecQuantityMinValue Or mdecQuantity > mcdecQuantityMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Quantity, "Quantity", mcdecQuantityMinValue.ToString, mcdecQuantityMaxValue.ToString)
            Return False
        End If

        If Len(mstrQuantityLabel) > mcintQuantityLabelMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.QuantityLabel, "QuantityLabel", "", "")
            Return False
        ElseIf Len(mstrQuantityLabel) < mcintQuantityLabelMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.QuantityLabel, "QuantityLabel", "", "")
            Return False
        End If

        ' The minimum of 0 rejects any negative Amount. A caller holding a signed value should go
        ' through SetAmountAndColumn before validating.
        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If
        ' Range and decimal places are checked separately, so 5.123 is within range but still
        ' reaches the CheckDecimals test with 2 places.
        If Not utlCmn.CheckDecimals(mdecAmount, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If

        ' ScreenAmount may be negative and is the only amount checked with 4 decimal places.
        If mdecScreenAmount < mcdecScreenAmountMinValue Or mdecScreenAmount > mcdecScreenAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.ScreenAmount, "ScreenAmount", mcdecScreenAmountMinValue.ToString, mcdecScreenAmountMaxValue.ToString)
            Return False
        End If
        If Not utlCmn.CheckDecimals(mdecScreenAmount, 4) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.ScreenAmount, "ScreenAmount", mcdecScreenAmountMinValue.ToString, mcdecScreenAmountMaxValue.ToString)
            Return False
        End If

        ' GSTAmount, ScreenGSTAmount, PSTAmount and ScreenPSTAmount share the same signed range
        ' and the same 2-place decimal check.
        If mdecGSTAmount < mcdecGSTAmountMinValue Or mdecGSTAmount > mcdecGSTAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.GSTAmount, "GSTAmount", mcdecGSTAmountMinValue.ToString, mcdecGSTAmountMaxValue.ToString)
            Return False
        End If
        If Not utlCmn.CheckDecimals(mdecGSTAmount, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.GSTAmount, "GSTAmount", mcdecGSTAmountMinValue.ToString, mcdecGSTAmountMaxValue.ToString)
            Return False
        End If

        If mdecScreenGSTAmount < mcdecScreenGSTAmountMinValue Or mdecScreenGSTAmount > mcdecScreenGSTAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.ScreenGSTAmount, "ScreenGSTAmount", mcdecScreenGSTAmountMinValue.ToString, mcdecScreenGSTAmountMaxValue.ToString)
            Return False
        End If
        If Not utlCmn.CheckDecimals(mdecScreenGSTAmount, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.ScreenGSTAmount, "ScreenGSTAmount", mcdecScreenGSTAmountMinValue.ToString, mcdecScreenGSTAmountMaxValue.ToString)
            Return False
        End If

        If mdecPSTAmount < mcdecPSTAmountMinValue Or mdecPSTAmount > mcdecPSTAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.PSTAmount, "PSTAmount", mcdecPSTAmountMinValue.ToString, mcdecPSTAmountMaxValue.ToString)
            Return False
        End If
        If Not utlCmn.CheckDecimals(mdecPSTAmount, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.PSTAmount, "PSTAmount", mcdecPSTAmountMinValue.ToString, mcdecPSTAmountMaxValue.ToString)
            Return False
        End If

        If mdecScreenPSTAmount < mcdecScreenPSTAmountMinValue Or mdecScreenPSTAmount > mcdecScreenPSTAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.ScreenPSTAmount, "ScreenPSTAmount", mcdecScreenPSTAmountMinValue.ToString, mcdecScreenPSTAmountMaxValue.ToString)
            Return False
        End If
        If Not utlCmn.CheckDecimals(mdecScreenPSTAmount, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.ScreenPSTAmount, "ScreenPSTAmount", mcdecScreenPSTAmountMinValue.ToString, mcdecScreenPSTAmountMaxValue.ToString)
            Return False
        End If

        ' PSTUsed and ScreenPSTUsed are both checked against the TaxUsePST list, while GSTUsed
        ' below is checked against TaxUse.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUsePST, mstrPSTUsed) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.PSTUsed, "PSTUsed", "", "")
            Return False
        End If

        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUsePST, mstrScreenPSTUsed) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.ScreenPSTUsed, "ScreenPSTUsed", "", "")
            Return False
        End If

        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrGSTUsed) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.GSTUsed, "GSTUsed", "", "")
            Return False
        End If

        ' TaxCode is optional: only a non-empty code is looked up. The default constructor starts
        ' it at U.
        If mstrTaxCode <> String.Empty Then
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxesColumnTrans, mstrTaxCode) Then
                glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TaxCode, "TaxCode", "", "")
                Return False
            End If
        End If

        ' Uses the Friend constants, so the range shown in the message always matches the one
        ' tested.
        If mintDetailRowOrder < mcintDetailRowOrderMinValue Or mintDetailRowOrder > mcintDetailRowOrderMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.DetailRowOrder, "DetailRowOrder", mcintDetailRowOrderMinValue.ToString, mcintDetailRowOrderMaxValue.ToString)
            Return False
        End If

        ' DetailRowGroup accepts 0, unlike DetailRowOrder.
        If mintDetailRowGroup < mcintDetailRowGroupMinValue Or mintDetailRowGroup > mcintDetailRowGroupMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.DetailRowGroup, "DetailRowGroup", mcintDetailRowGroupMinValue.ToString, mcintDetailRowGroupMaxValue.ToString)
            Return False
        End If


        ' An optional parent must resolve to another detail row through GetDetailRowParent.
        If Len(mstrDetailRowParentID) <> 0 And Len(mstrDetailRowParentID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.DetailRowParentID, "DetailRowParentID", "", "")
            Return False
        ElseIf mstrDetailRowParentID <> String.Empty Then
            If GetDetailRowParent() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.DetailRowParentID, "DetailRowParentID", "", "")
                Return False
            End If
        End If

        ' DetailRowType is always checked, against the TransactionEditType list.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionEditType, mstrDetailRowType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.DetailRowType, "DetailRowType", "", "")
            Return False
        End If

        ' The GST and PST remittance keys are both optional and both resolved through the same tax
        ' remittance provider.
        If Len(mstrGSTRemittanceID) <> 0 And Len(mstrGSTRemittanceID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.GSTRemittanceID, "GSTRemittanceID", "", "")
            Return False
        ElseIf mstrGSTRemittanceID <> String.Empty Then
            If GetGSTRemittance() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.GSTRemittanceID, "GSTRemittanceID", "", "")
                Return False
            End If
        End If

        If Len(mstrPSTRemittanceID) <> 0 And Len(mstrPSTRemittanceID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PSTRemittanceID, "PSTRemittanceID", "", "")
            Return False
        ElseIf mstrPSTRemittanceID <> String.Empty Then
            If GetPSTRemittance() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PSTRemittanceID, "PSTRemittanceID", "", "")
                Return False
            End If
        End If

        ' Column is always checked. A row built with the default constructor starts with Column as
        ' Nothing.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Column, mstrColumn) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.Column, "Column", "", "")
            Return False
        End If

        If Len(mstrCapitalAssetID) <> 0 And Len(mstrCapitalAssetID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CapitalAssetID, "CapitalAssetID", "", "")
            Return False
        ElseIf mstrCapitalAssetID <> String.Empty Then
            If GetCapitalAsset() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CapitalAssetID, "CapitalAssetID", "", "")
                Return False
            End If
        End If

        ' Optional, like TaxCode: only a non-empty inventory type is checked.
        If mstrInventoryTransactionType <> String.Empty Then
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.InventoryTransactionType, mstrInventoryTransactionType) Then
                glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.InventoryTransactionType, "InventoryTransactionType", "", "")
                Return False
            End If
        End If

        ' The optional commodity key must resolve when present.
        If Len(mstrAgriStabilityCommodityID) <> 0 And Len(mstrAgriStabilityCommodityID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID", "", "")
            Return False
        ElseIf mstrAgriStabilityCommodityID <> String.Empty Then
            If GetAgriStabilityCommodity() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID", "", "")
                Return False
            End If
        End If

        ' The reversed detail row must exist when named.
        If Len(mstrTransactionDetailIDBeingReversed) <> 0 And Len(mstrTransactionDetailIDBeingReversed) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionDetailIDBeingReversed, "TransactionDetailIDBeingReversed", "", "")
            Return False
        ElseIf mstrTransactionDetailIDBeingReversed <> String.Empty Then
            If GetTransactionDetailBeingReversed() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionDetailIDBeingReversed, "TransactionDetailIDBeingReversed", "", "")
                Return False
            End If
        End If

        ' The paid-off transaction must exist when named. UserCheck later reads it without a
        ' Nothing check on the strength of this test.
        If Len(mstrTransactionIDBeingPaidOff) <> 0 And Len(mstrTransactionIDBeingPaidOff) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionIDBeingPaidOff, "TransactionIDBeingPaidOff", "", "")
            Return False
        ElseIf mstrTransactionIDBeingPaidOff <> String.Empty Then
            If GetTransactionBeingPaidOff() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionIDBeingPaidOff, "TransactionIDBeingPaidOff", "", "")
                Return False
            End If
        End If

        ' Always checked against the BankRecCleared list.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.BankRecCleared, mstrItemClearedOnBankRec) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.ItemClearedOnBankRec, "ItemClearedOnBankRec", "", "")
            Return False
        End If

        ' Looks up any detail row in the same transaction with the same row order.
        objTest = prvGXTransactionDetails.GetByTransactionIDDetailRowOrder(mstrTransactionID, mintDetailRowOrder)
        ' The RowID comparison lets a record match itself. If row order 3 belongs to RowID A,
        ' saving RowID A again passes. A new row with an empty RowID, or another row with RowID B,
        ' finds A and fails.
        If objTest IsNot Nothing AndAlso objTest.RowID <> mstrRowID Then
            glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecordMulti, menmFields.TransactionID, "TransactionID, DetailRowOrder", "", "")
            Return False
        End If

        IsValidForInsertUpdateGen = True
    End Function

    ''' <summary>
    ''' Refuses deletion unless the row exists and nothing refers to it. Referrers are other detail
    ''' rows (as parent or as the reversed row), commodity expense and production rows, bank
    ''' reconciliation details and PEI perishable sales rows. Checks run in this order, stop at the
    ''' first reference found and name that table through mgrDbCommon.GetTableNameDescription.
    ''' Nothing is removed here.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        If Not prvGXTransactionDetails.Exists(mstrTransactionDetailID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If
        ' Both self-references point back into the TransactionDetails table, so they report the
        ' same table name.
        If prvGXTransactionDetails.CountByDetailRowParentID(mstrTransactionDetailID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionDetailID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If
        If prvGXTransactionDetails.CountByTransactionDetailIDBeingReversed(mstrTransactionDetailID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionDetailID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If
        ' Each remaining check counts rows in a different table by this TransactionDetailID. A
        ' count above zero blocks the delete.
        If prvGXTransactionCommoditiesExpense.CountByTransactionDetailID(mstrTransactionDetailID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionDetailID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionCommoditiesExpense), "", "")
            Return False
        End If
        If prvGXBankRecDetails.CountByTransactionDetailID(mstrTransactionDetailID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionDetailID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecDetails), "", "")
            Return False
        End If
        If prvGXAgriStabilityPEIPerishableSales.CountByTransactionDetailID(mstrTransactionDetailID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionDetailID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales), "", "")
            Return False
        End If
        If prvGXTransactionCommoditiesProduction.CountByTransactionDetailID(mstrTransactionDetailID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionDetailID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionCommoditiesProduction), "", "")
            Return False
        End If


        IsValidForDeleteGen = True
    End Function

    ''' <summary>
    ''' Each Get function returns Nothing without a lookup when its key is empty. Otherwise it
    ''' returns whatever the provider's GetByKey gives for the key, and the validator treats Nothing
    ''' as a missing record.
    ''' </summary>
    Public Function GetTransaction() As clsGXTransactions
        If mstrTransactionID = String.Empty Then Return Nothing

        GetTransaction = prvGXTransactions.GetByKey(mstrTransactionID)
    End Function

    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = String.Empty Then Return Nothing

        GetAccount = prvGXAccounts.GetByKey(mstrAccountID)
    End Function

    Public Function GetContact() As clsGXContacts
        If mstrContactID = String.Empty Then Return Nothing

        GetContact = prvGXContacts.GetByKey(mstrContactID)
    End Function

    ''' <summary>
    ''' Returns another object of this same class, found through the detail-row provider.
    ''' </summary>
    Public Function GetDetailRowParent() As clsGXTransactionDetails
        If mstrDetailRowParentID = String.Empty Then Return Nothing

        GetDetailRowParent = prvGXTransactionDetails.GetByKey(mstrDetailRowParentID)
    End Function

    ''' <summary>
    ''' GST and PST remittances come from the same provider. Only the key field used differs.
    ''' </summary>
    Public Function GetGSTRemittance() As clsGXTaxRemittances
        If mstrGSTRemittanceID = String.Empty Then Return Nothing

        GetGSTRemittance = prvGXTaxRemittances.GetByKey(mstrGSTRemittanceID)
    End Function

    Public Function GetPSTRemittance() As clsGXTaxRemittances
        If mstrPSTRemittanceID = String.Empty Then Return Nothing

        GetPSTRemittance = prvGXTaxRemittances.GetByKey(mstrPSTRemittanceID)
    End Function

    ''' <summary>
    ''' Reads by CapitalAssetID every time and does not consult the CapitalAsset property.
    ''' </summary>
    Public Function GetCapitalAsset() As clsGXCapitalAssets
        If mstrCapitalAssetID = String.Empty Then Return Nothing

        GetCapitalAsset = prvGXCapitalAssets.GetByKey(mstrCapitalAssetID)
    End Function

    Public Function GetAgriStabilityCommodity() As clsGXAgriStabilityCommodities
        If mstrAgriStabilityCommodityID = String.Empty Then Return Nothing

        GetAgriStabilityCommodity = prvGXAgriStabilityCommodities.GetByKey(mstrAgriStabilityCommodityID)
    End Function


    Public Function GetTransactionDetailBeingReversed() As clsGXTransactionDetails
        If mstrTransactionDetailIDBeingReversed = String.Empty Then Return Nothing

        GetTransactionDetailBeingReversed = prvGXTransactionDetails.GetByKey(mstrTransactionDetailIDBeingReversed)
    End Function

    ''' <summary>
    ''' UserCheck reads this transaction's TransactionIDBeingReversed to decide whether a payment
    ''' targets a reversed charge.
    ''' </summary>
    Public Function GetTransactionBeingPaidOff() As clsGXTransactions
        If mstrTransactionIDBeingPaidOff = String.Empty Then Return Nothing

        GetTransactionBeingPaidOff = prvGXTransactions.GetByKey(mstrTransactionIDBeingPaidOff)
    End Function


    ''' <summary>
    ''' Rows are keyed in lists by TransactionDetailID, not by RowID.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrTransactionDetailID
    End Function


    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Strings and numbers are independent, but the
    ''' CapitalAsset and CCASchedule101 objects are shared between the clone and the original.
    ''' </summary>
    Public Function Clone() As clsGXTransactionDetails
        Return DirectCast(MemberwiseClone(), clsGXTransactionDetails)
    End Function

#Region "   Constructors and Destructor"
    ''' <summary>
    ''' Builds a row from every field value except RowID and TransactionDetailID, which stay empty.
    ''' Values go straight into the fields and skip the setters. Strings are therefore not trimmed,
    ''' Nothing arguments stay Nothing, and decimals are not rounded: a decAmount of 1.23456 is
    ''' stored as 1.23456, not 1.2346.
    ''' </summary>
    Public Sub New(ByVal strTransactionID As String, ByVal strTransactionDetailType As String, ByVal strAccountID As String, ByVal strContactID As String, ByVal strDescription As String, ByVal decQuantity As Decimal, ByVal strQuantityLabel As String, ByVal decAmount As Decimal, ByVal decScreenAmount As Decimal, ByVal decGSTAmount As Decimal, ByVal decScreenGSTAmount As Decimal, ByVal decPSTAmount As Decimal, ByVal decScreenPSTAmount As Decimal, ByVal strPSTUsed As String, ByVal strScreenPSTUsed As String, ByVal blnScreenPSTChecked As Boolean, ByVal strGSTUsed As String, ByVal strTaxCode As String, ByVal intDetailRowOrder As Integer, ByVal intDetailRowGroup As Integer, ByVal strDetailRowParentID As String, ByVal strDetailRowType As String, ByVal strGSTRemittanceID As String, ByVal strPSTRemittanceID As String, ByVal strColumn As String, ByVal strCapitalAssetID As String, ByVal strInventoryTransactionType As String, ByVal strAgriStabilityCommodityID As String, ByVal strTransactionDetailIDBeingReversed As String, ByVal strTransactionIDBeingPaidOff As String, ByVal strItemClearedOnBankRec As String)
        ' These empty defaults are overwritten below for every field that has a parameter. Only
        ' RowID and TransactionDetailID keep them.
        mstrRowID = String.Empty
        mstrTransactionDetailID = String.Empty
        mstrTransactionID = String.Empty
        mstrAccountID = String.Empty
        mstrContactID = String.Empty
        mstrDescription = String.Empty
        mstrQuantityLabel = String.Empty
        mstrDetailRowParentID = String.Empty
        mstrGSTRemittanceID = String.Empty
        mstrPSTRemittanceID = String.Empty
        mstrCapitalAssetID = String.Empty
        mstrAgriStabilityCommodityID = String.Empty
        mstrTransactionDetailIDBeingReversed = String.Empty
        mstrTransactionIDBeingPaidOff = String.Empty
        ' The field is already initialised to False where it is declared. This line resets it
        ' again.
        mblnIgnoreReverseChargeCheck = False

        ' Assigned in field order with no checks. Validation happens only when IsValidForInsert or
        ' IsValidForUpdate is called.
        mstrTransactionID = strTransactionID
        mstrTransactionDetailType = strTransactionDetailType
        mstrAccountID = strAccountID
        mstrContactID = strContactID
        mstrDescription = strDescription
        mdecQuantity = decQuantity
        mstrQuantityLabel = strQuantityLabel
        mdecAmount = decAmount
        mdecScreenAmount = decScreenAmount
        mdecGSTAmount = decGSTAmount
        mdecScreenGSTAmount = decScreenGSTAmount
        mdecPSTAmount = decPSTAmount
        mdecScreenPSTAmount = decScreenPSTAmount
        mstrPSTUsed = strPSTUsed
        mstrScreenPSTUsed = strScreenPSTUsed
        mblnScreenPSTChecked = blnScreenPSTChecked
        mstrGSTUsed = strGSTUsed
        mstrTaxCode = strTaxCode
        mintDetailRowOrder = intDetailRowOrder
        mintDetailRowGroup = intDetailRowGroup
        mstrDetailRowParentID = strDetailRowParentID
        mstrDetailRowType = strDetailRowType
        mstrGSTRemittanceID = strGSTRemittanceID
        mstrPSTRemittanceID = strPSTRemittanceID
        mstrColumn = strColumn
        mstrCapitalAssetID = strCapitalAssetID
        mstrInventoryTransactionType = strInventoryTransactionType
        mstrAgriStabilityCommodityID = strAgriStabilityCommodityID
        mstrTransactionDetailIDBeingReversed = strTransactionDetailIDBeingReversed
        mstrTransactionIDBeingPaidOff = strTransactionIDBeingPaidOff
        mstrItemClearedOnBankRec = strItemClearedOnBankRec
    End Sub

    ''' <summary>
    ''' Leaves the keys and Description empty. TransactionDetailType, DetailRowType, Column and
    ''' InventoryTransactionType are not assigned and start as Nothing, which Len and comparison
    ''' with String.Empty treat as empty. Numbers start at zero, so DetailRowOrder must be set
    ''' before validation passes.
    ''' </summary>
    Public Sub New()
        mstrRowID = String.Empty
        mstrTransactionDetailID = String.Empty
        mstrTransactionID = String.Empty
        mstrAccountID = String.Empty
        mstrContactID = String.Empty
        mstrDescription = String.Empty
        mstrQuantityLabel = String.Empty
        mstrDetailRowParentID = String.Empty
        mstrGSTRemittanceID = String.Empty
        mstrPSTRemittanceID = String.Empty
        mstrCapitalAssetID = String.Empty
        mstrAgriStabilityCommodityID = String.Empty
        mstrTransactionDetailIDBeingReversed = String.Empty
        mstrTransactionIDBeingPaidOff = String.Empty
        mblnIgnoreReverseChargeCheck = False


        ' Starting values for the tax and bank-reconciliation codes, which
        ' IsValidForInsertUpdateGen checks even when empty.
        mstrPSTUsed = "N"
        mstrScreenPSTUsed = "N"
        mstrGSTUsed = "N"
        mstrTaxCode = "U"
        mstrItemClearedOnBankRec = "N"
    End Sub
#End Region

    ''' <summary>
    ''' Numeric ranges for IsValidForInsertUpdateGen, also passed as message arguments. Quantity and
    ''' Amount cannot be negative, while ScreenAmount and all GST and PST amounts can. Only
    ''' ScreenAmount's bounds carry four decimal places.
    ''' </summary>
    Friend Const mcdecQuantityMinValue As Decimal = 0
    Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
    Friend Const mcdecAmountMinValue As Decimal = 0
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecScreenAmountMinValue As Decimal = -99999999.9999D
    Friend Const mcdecScreenAmountMaxValue As Decimal = 99999999.9999D
    Friend Const mcdecGSTAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecGSTAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecScreenGSTAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecScreenGSTAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPSTAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecPSTAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecScreenPSTAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecScreenPSTAmountMaxValue As Decimal = 99999999.99D


    ''' <summary>
    ''' A plain holder for a capital asset object. Nothing in this class ties it to CapitalAssetID
    ''' or reads it during validation.
    ''' </summary>
    Private mobjCapitalAsset As clsGXCapitalAssets
    Public Property CapitalAsset() As clsGXCapitalAssets
        Get
            CapitalAsset = mobjCapitalAsset
        End Get
        Set(ByVal value As clsGXCapitalAssets)
            mobjCapitalAsset = value
        End Set
    End Property

    ''' <summary>
    ''' A plain holder that no method in this class reads.
    ''' </summary>
    Private mobjCCASchedule101 As clsGXCCASchedule
    Public Property CCASchedule101() As clsGXCCASchedule
        Get
            CCASchedule101 = mobjCCASchedule101
        End Get
        Set(ByVal value As clsGXCCASchedule)
            mobjCCASchedule101 = value
        End Set
    End Property


    ''' <summary>
    ''' Returns Quantity when Column equals the account's DefaultColumn and its negation otherwise.
    ''' For example, a Quantity of 5 in column C on an account whose default is D gives -5.
    ''' </summary>
    Public ReadOnly Property QuantitySigned() As Decimal
        Get
            Dim objAccount As clsGXAccounts

            ' The account is looked up on every read, and DefaultColumn is read from it without a
            ' Nothing check, so AccountID must resolve before this property is used.
            objAccount = GetAccount()

            If objAccount.DefaultColumn = Column Then
                Return Quantity
            End If

            Return -Quantity
        End Get
    End Property

    ''' <summary>
    ''' Also looks up the account on each call and needs AccountID to resolve.
    ''' </summary>
    Public ReadOnly Property DefaultColumn() As String
        Get
            Return GetAccount.DefaultColumn
        End Get
    End Property

    ''' <summary>
    ''' Same rule as QuantitySigned applied to Amount. With an account default of D, an Amount of 50
    ''' in column D gives 50 and in column C gives -50.
    ''' </summary>
    Public ReadOnly Property AmountSigned() As Decimal
        Get
            Dim objAccount As clsGXAccounts

            objAccount = GetAccount()

            If objAccount.DefaultColumn = Column Then
                Return Amount
            End If

            Return -Amount
        End Get
    End Property

    ''' <summary>
    ''' When True, UserCheck skips the reversed-charge test for H and Y rows, the same as passing
    ''' blnIsReverse.
    ''' </summary>
    Private mblnIgnoreReverseChargeCheck As Boolean = False
    Public Property IgnoreReverseChargeCheck() As Boolean
        Get
            IgnoreReverseChargeCheck = mblnIgnoreReverseChargeCheck
        End Get
        Set(value As Boolean)
            mblnIgnoreReverseChargeCheck = value
        End Set
    End Property
    ''' <summary>
    ''' Runs the generic field checks, rewrites or tags their error with the row, then applies
    ''' UserCheck. blnIsReverse and blnIsSync only change behaviour inside UserCheck.
    ''' </summary>
    Public Function IsValidForInsert(Optional blnIsReverse As Boolean = False, Optional blnIsSync As Boolean = False) As Boolean
        Dim objT As clsGXTransactions

        ' Fetched before the generic checks but used only in UserCheck. That runs after
        ' IsValidForInsertUpdateGen has confirmed the transaction exists.
        objT = GetTransaction()

        If Not IsValidForInsertUpdateGen() Then
            ' An empty description is reported with a transaction-specific memo message that
            ' carries the row order, replacing the generic length error.
            If glbError.ErrorCode = utlMsgBase.DatagenNew.StringTooSmallForField Then
                If CType(glbError.ErrorField, menmFields) = menmFields.Description Then
                    glbError.SetError(utlMsgBase.Transactions.ErDcMemo, menmFields.Description, DetailRowOrder, "", "", "")
                End If
            Else
                ' Any other error keeps its code and gains the row number so the caller can point
                ' at the row. A StringTooSmallForField on a field other than Description matches
                ' neither branch and gets no row.
                glbError.ErrorRow = DetailRowOrder
            End If
            Return False
        End If

        If Not UserCheck(objT, blnIsReverse, blnIsSync) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Updates follow exactly the same rules as inserts.
    ''' </summary>
    Public Function IsValidForUpdate(Optional blnIsReverse As Boolean = False, Optional blnIsSync As Boolean = False) As Boolean
        Return IsValidForInsert(blnIsReverse, blnIsSync)
    End Function

    ''' <summary>
    ''' Delete rules are only the generic reference and existence checks.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Business rules applied after the generic checks, using the transaction type record of the
    ''' parent and the detail type record of this row from mgrGXStatic. Most failures set glbError
    ''' against DetailRowGroup and return False at once. In sync mode, reversed-charge and
    ''' overpayment problems are only added to glbErrorLog and checking continues, so the row can
    ''' still pass.
    ''' </summary>
    Private Function UserCheck(objT As clsGXTransactions, Optional blnIsReverse As Boolean = False, Optional blnIsSync As Boolean = False) As Boolean
        Dim objAccount As clsGXAccounts
        Dim objTT As clsGXTransactionType
        Dim objTDT As clsGXTransactionDetailType

        ' objAccount and objT are used without Nothing checks. That depends on
        ' IsValidForInsertUpdateGen having passed, which guarantees both keys resolve.
        objAccount = GetAccount()
        objTT = mgrGXStatic.StTransactionType(objT.TransactionType)
        objTDT = mgrGXStatic.StTransactionDetailType(TransactionDetailType)

        ' No detail row may post to the configured current earnings account.
        If objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongIllegalManadatory, menmFields.AccountID, DetailRowGroup, "", "", "")
            Return False
        End If

        ' Detail types X and Y must use the configured payable account, and G and H the configured
        ' receivable account. Every other type skips this check.
        Select Case TransactionDetailType
            Case "X", "Y"
                If AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Then
                    glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AccountID, DetailRowGroup, "", "", "")
                    Return False
                End If

            Case "G", "H"
                If AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then
                    glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AccountID, DetailRowGroup, "", "", "")
                    Return False
                End If
        End Select

        ' A header row must carry exactly the header detail type of its transaction type.
        If DetailRowType = "H" Then
            If Not objTT.HeaderDetailType = TransactionDetailType Then
                glbError.SetError(utlMsgBase.Transactions.ErDcTranstypebad, menmFields.TransactionDetailType, DetailRowGroup, objTDT.Abbrev, "", "")
                Return False
            End If
        End If

        ' InStr tests whether the detail type appears anywhere in ValidDetailTypes. With
        ' ValidDetailTypes "ABC", type B returns 2 and passes, while type Z returns 0 and fails.
        If DetailRowType = "M" Then
            If InStr(objTT.ValidDetailTypes, TransactionDetailType) = 0 Then
                glbError.SetError(utlMsgBase.Transactions.ErDcTranstypebad, menmFields.TransactionDetailType, DetailRowGroup, objTDT.Abbrev, "", "")
                Return False
            End If
        End If

        ' Only G, X, H and Y get an error for a missing contact. Other types whose detail type
        ' expects a contact pass here with an empty ContactID.
        If objTDT.ContactType <> mgrGXStatic.genmContactType.None Then
            If ContactID = String.Empty Then
                Select Case TransactionDetailType
                    Case "G"
                        glbError.SetError(utlMsgBase.Transactions.ErDcNocust, menmFields.ContactID, DetailRowGroup, "", "", "")
                        Return False

                    Case "X"
                        glbError.SetError(utlMsgBase.Transactions.ErDcNosupp, menmFields.ContactID, DetailRowGroup, "", "", "")
                        Return False

                    Case "H"
                        glbError.SetError(utlMsgBase.Accounts.ErCdCustbad, menmFields.ContactID, DetailRowGroup, "", "", "")
                        Return False

                    Case "Y"
                        glbError.SetError(utlMsgBase.Accounts.ErCdSuppbad, menmFields.ContactID, DetailRowGroup, "", "", "")
                        Return False
                End Select
            End If
        End If

        ' For M rows, when the detail type names an account type, the account's TypeCode must
        ' match it exactly.
        If DetailRowType = "M" Then
            If objTDT.AccountType <> String.Empty Then
                If Not objAccount.TypeCode = objTDT.AccountType Then
                    glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AccountID, DetailRowGroup, "AccountID", "", "")
                    Return False
                End If
            End If
        End If

        ' Type C needs a capital asset ID. Any non-empty value that resolved in the generic checks
        ' is accepted.
        If TransactionDetailType = "C" Then
            If CapitalAssetID = String.Empty Then
                glbError.SetError(utlMsgBase.Accounts.ErAcNocacreated, menmFields.CapitalAssetID, DetailRowGroup, "", "", "")
                Return False
            End If
        End If


        ' Type F also needs an asset. Availability and date are checked only when the parent
        ' transaction is not itself a reversal.
        If TransactionDetailType = "F" Then
            If CapitalAssetID = String.Empty Then
                glbError.SetError(utlMsgBase.Accounts.ErAcNocasel, menmFields.CapitalAssetID, DetailRowGroup, "", "", "")
                Return False
            End If

            If objT.TransactionIDBeingReversed = String.Empty Then
                ' The current TransactionID is passed along with the asset.
                If Not mgrGXCapitalAssets.IsAvailableForSale(CapitalAssetID, TransactionID) Then
                    glbError.SetError(utlMsgBase.CapitalAssets.ErCaAlreadySold, menmFields.CapitalAssetID, DetailRowGroup, "", "", "")
                    Return False
                End If

                Dim datPurchaseDate As Date

                datPurchaseDate = mgrGXCapitalAssets.GetPurchaseDate(CapitalAssetID)

                ' A purchase date equal to glbConstants.cndtEmptyDate skips the date test
                ' entirely.
                If datPurchaseDate <> glbConstants.cndtEmptyDate Then
                    ' The test is strictly less than, so a sale on the purchase date passes and a
                    ' sale one day earlier fails. The message shows the purchase date in short
                    ' format.
                    If (objT.TransactionDate < datPurchaseDate) Then
                        glbError.SetError(utlMsgBase.Transactions.ErCapitalAssetSaleBeforePurchaseDate, menmFields.CapitalAssetID, DetailRowGroup, Format(datPurchaseDate, "d"), "", "")
                        Return False
                    End If
                End If
            End If
        End If

        ' Payment types H and Y must name the transaction being paid off. Every other type must
        ' leave it empty.
        If TransactionDetailType = "H" Or TransactionDetailType = "Y" Then
            If TransactionIDBeingPaidOff = String.Empty Then
                glbError.SetError(utlMsgBase.Transactions.ErApOpennotsel, menmFields.AccountID, DetailRowGroup, "", "", "")
                Return False
            End If

            ' Skipped when IgnoreReverseChargeCheck is set or blnIsReverse is passed.
            ' GetTransactionBeingPaidOff is known to resolve here because the key is non-empty and
            ' passed the generic existence check.
            If Not IgnoreReverseChargeCheck And Not blnIsReverse Then
                If GetTransactionBeingPaidOff.TransactionIDBeingReversed <> String.Empty Then
                    ' Outside sync this is a hard failure. In sync the problem is only logged
                    ' against the transaction's RowID and validation goes on.
                    If Not blnIsSync Then
                        glbError.SetError(utlMsgBase.Transactions.ErCantApplyPaymentToReversedCharge, menmFields.AccountID, DetailRowGroup, "", "", "")
                        Return False
                    Else
                        If TransactionDetailType = "H" Then
                            glbErrorLog.AddError(utlMsgBase.AccountantSync.ErPaymentCantApplyToReversedReceivable, menmFields.AccountID, objT.RowID, "", "", "")
                        Else
                            glbErrorLog.AddError(utlMsgBase.AccountantSync.ErPaymentCantApplyToReversedPayable, menmFields.AccountID, objT.RowID, "", "", "")
                        End If

                    End If
                End If
            End If

            Dim objPayee As clsGXChargesAndPayments

            ' Only in sync mode is the balance of the paid-off charge compared with this payment.
            ' A shortfall is logged, never returned as a failure.
            If blnIsSync Then
                If TransactionDetailType = "H" Then
                    objPayee = mgrGXChargesAndPayments.GetReceivableByTransactionIDIncludeReversals(TransactionIDBeingPaidOff)
                Else
                    objPayee = mgrGXChargesAndPayments.GetPayableByTransactionIDIncludeReversals(TransactionIDBeingPaidOff)
                End If

                Dim decSignedAmount As Decimal = 0
                ' The sign comes from the detail type's DefaultColumn, not the account's as in
                ' AmountSigned. With a Balance of 100, an Amount of 130 in the default column
                ' gives 100 - 130 = -30 and is logged. In the other column it gives 100 + 130 and
                ' passes.
                If mgrGXStatic.StTransactionDetailType(TransactionDetailType).DefaultColumn = Column Then
                    decSignedAmount = Amount
                Else
                    decSignedAmount = -Amount
                End If

                If objPayee.Balance - decSignedAmount < 0 Then
                    If TransactionDetailType = "H" Then
                        glbErrorLog.AddError(utlMsgBase.AccountantSync.ErReceivableOverPaid, menmFields.AccountID, objT.RowID, "", "", "")
                    Else
                        glbErrorLog.AddError(utlMsgBase.AccountantSync.ErPayableOverPaid, menmFields.AccountID, objT.RowID, "", "", "")
                    End If
                End If
            End If

        Else
            ' A non-payment row that names a transaction being paid off is rejected.
            If TransactionIDBeingPaidOff <> String.Empty Then
                glbError.SetError(utlMsgBase.Transactions.ErArApPaidOffSet, menmFields.AccountID, DetailRowGroup, "", "", "")
                Return False
            End If
        End If

        ' Types 4 and 5 need a contact that equals the transaction's PSAContactID. These errors
        ' carry no field or row.
        If TransactionDetailType = "4" Then
            If ContactID = String.Empty Then
                glbError.SetError(utlMsgBase.Transactions.ErPsaContactRequiredReimbursable, "", "", "")
                Return False
            End If

            If ContactID <> objT.PSAContactID Then
                glbError.SetError(utlMsgBase.Transactions.ErPsaContactMustMatch, "", "", "")
                Return False
            End If
        End If

        If TransactionDetailType = "5" Then
            If ContactID = String.Empty Then
                glbError.SetError(utlMsgBase.Transactions.ErPsaContactRequiredMarkup, "", "", "")
                Return False
            End If

            If ContactID <> objT.PSAContactID Then
                glbError.SetError(utlMsgBase.Transactions.ErPsaContactMustMatch, "", "", "")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Sets Amount and Column together so Amount stays non-negative, as its validation requires. A
    ''' negative amount flips both its sign and the column: -25.50 with D becomes 25.50 with C, and
    ''' -25.50 with C or any other column becomes 25.50 with D. A zero or positive amount keeps the
    ''' column given. The fields are written directly, so no rounding or trimming applies.
    ''' </summary>
    Public Sub SetAmountAndColumn(decAmount As Decimal, strColumn As String)
        mdecAmount = decAmount
        mstrColumn = strColumn

        If mdecAmount < 0 Then
            If mstrColumn = "D" Then
                mstrColumn = "C"
            Else
                mstrColumn = "D"
            End If

            ' Negating after the column swap keeps the stored amount at or above zero.
            mdecAmount *= -1
        End If
    End Sub
End Class
