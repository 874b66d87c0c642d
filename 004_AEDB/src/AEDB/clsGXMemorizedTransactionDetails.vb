' Holds one detail line of a memorized transaction (account, optional contact, description,
' quantity, amount and GST/PST tax fields) and checks it before it is saved or deleted. Property
' setters clean up input as it arrives: ID and text strings are trimmed, Nothing becomes an empty
' string, and decimals are rounded. IsValidForInsertUpdateGen then walks the fields in enum order.
' It resolves foreign keys through the prv lookup modules and static code lists, and stops at the
' first failure after recording it in glbError with the field's menmFields code. IsValidForInsert
' and IsValidForUpdate wrap that check, IsValidForDelete only confirms the row exists, and
' CompareTo orders lines by SortOrder. The later members carry related objects, payments and
' precise tax totals, and the validation does not look at them.
Namespace AEDB
''' <summary>
''' Instances compare by SortOrder through IComparable, so a list of these lines can be sorted
''' without supplying a comparer.
''' </summary>
Friend Class clsGXMemorizedTransactionDetails
    Implements IComparable

    ''' <summary>
    ''' Each member's value is the numeric field code passed as the second argument to
    ''' glbError.SetError for that field. IsValidForInsert compares glbError.ErrorField against
    ''' Description (439) to recognise a failure on that field, so the literals in the validation
    ''' calls must stay in step with these values.
    ''' </summary>
    Friend Enum menmFields
        RowID = 432
        MemorizedTransactionDetailID = 433
        MemorizedTransactionID = 434
        SortOrder = 435
        TransactionDetailType = 436
        AccountID = 437
        ContactID = 438
        Description = 439
        Quantity = 440
        Amount = 441
        TaxCode = 442
        GSTUsed = 443
        PSTUsed = 444
        GSTAmount = 445
        PSTAmount = 446
        AddPST = 447
        AmountWithoutPST = 448
    End Enum


    ''' <summary>
    ''' Backing fields for the stored columns. The key, account, contact and description strings
    ''' start empty, while TransactionDetailType, TaxCode, GSTUsed and PSTUsed start as Nothing
    ''' unless a constructor or setter assigns them.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrMemorizedTransactionDetailID As String = String.Empty
    Protected mstrMemorizedTransactionID As String = String.Empty
    Protected mintSortOrder As Integer
    Protected mstrTransactionDetailType As String
    Protected mstrAccountID As String = String.Empty
    Protected mstrContactID As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mdecQuantity As Decimal
    Protected mdecAmount As Decimal
    Protected mstrTaxCode As String
    Protected mstrGSTUsed As String
    Protected mstrPSTUsed As String
    Protected mdecGSTAmount As Decimal
    Protected mdecPSTAmount As Decimal
    Protected mblnAddPST As Boolean
    Protected mdecAmountWithoutPST As Decimal

    ''' <summary>
    ''' Quantity bounds carry three decimals, matching the rounding in the Quantity setter, so a
    ''' value stored through that setter can only fail on magnitude.
    ''' </summary>
    Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
    Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
    ''' <summary>
    ''' The setter accepts any Integer, so a SortOrder of 0, the default, is rejected only at
    ''' validation.
    ''' </summary>
    Friend Const mcintSortOrderMinValue As Integer = 1
    Friend Const mcintSortOrderMaxValue As Integer = 99999
    ''' <summary>
    ''' The validation's minimum check is written as the literal 1, equal to this value.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    ''' <summary>
    ''' Amount and tax bounds carry two decimals while their setters round to four places. A value
    ''' such as 99999999.991 survives the setter unchanged but fails the range check, because
    ''' 99999999.991 &gt; 99999999.99.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecGSTAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecGSTAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPSTAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecPSTAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAmountWithoutPSTMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountWithoutPSTMaxValue As Decimal = 99999999.99D

    ''' <summary>
    ''' The string ID setters share one rule: Nothing becomes an empty string and anything else is
    ''' trimmed, so the validation's empty and 36-character tests see trimmed text. For example, "
    ''' abc " is stored as "abc".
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

    Public Property MemorizedTransactionDetailID() As String
        Get
            Return mstrMemorizedTransactionDetailID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrMemorizedTransactionDetailID = String.Empty
            Else
                mstrMemorizedTransactionDetailID = Value.Trim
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

    Public Property SortOrder() As Integer
        Get
            Return mintSortOrder
        End Get
        Set(ByVal Value As Integer)
            mintSortOrder = Value
        End Set
    End Property

    Public Property TransactionDetailType() As String
        Get
            Return mstrTransactionDetailType
        End Get
        Set(ByVal Value As String)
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

    ''' <summary>
    ''' Because of the trim, a description made only of spaces is stored as an empty string and
    ''' later fails the minimum-length check.
    ''' </summary>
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

    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round with no mode argument rounds half to even, so 1.0005 is stored as 1.000
            ' and 1.0015 as 1.002.
            mdecQuantity = Math.Round(Value, 3)
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Amount and the tax amounts keep four decimals, finer than the two-decimal validation
            ' bounds.
            mdecAmount = Math.Round(Value, 4)
        End Set
    End Property

    Public Property TaxCode() As String
        Get
            Return mstrTaxCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTaxCode = String.Empty
            Else
                mstrTaxCode = Value.Trim
            End If
        End Set
    End Property

    Public Property GSTUsed() As String
        Get
            Return mstrGSTUsed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrGSTUsed = String.Empty
            Else
                mstrGSTUsed = Value.Trim
            End If
        End Set
    End Property

    Public Property PSTUsed() As String
        Get
            Return mstrPSTUsed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPSTUsed = String.Empty
            Else
                mstrPSTUsed = Value.Trim
            End If
        End Set
    End Property

    Public Property GSTAmount() As Decimal
        Get
            Return mdecGSTAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecGSTAmount = Math.Round(Value, 4)
        End Set
    End Property

    Public Property PSTAmount() As Decimal
        Get
            Return mdecPSTAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecPSTAmount = Math.Round(Value, 4)
        End Set
    End Property

    Public Property AddPST() As Boolean
        Get
            Return mblnAddPST
        End Get
        Set(ByVal Value As Boolean)
            mblnAddPST = Value
        End Set
    End Property

    Public Property AmountWithoutPST() As Decimal
        Get
            Return mdecAmountWithoutPST
        End Get
        Set(ByVal Value As Decimal)
            mdecAmountWithoutPST = Math.Round(Value, 4)
        End Set
    End Property


    ''' <summary>
    ''' Runs every insert/update rule in a fixed order and returns False at the first failure,
    ''' leaving the reason in glbError. Later fields are not examined, so each call reports at most
    ''' one error. The second SetError argument is the field's menmFields code.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objAccount As clsGXAccounts

        ' An empty key is accepted here, and any length other than 36 (the length of a hyphenated
        ' GUID string) is rejected. VB's And evaluates both sides, which does no harm for these
        ' two length reads.
        If (Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, 432, "RowID", "", "")
            Return False
        End If

        If (Len(mstrMemorizedTransactionDetailID) <> 0 And Len(mstrMemorizedTransactionDetailID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, 433, "MemorizedTransactionDetailID", "", "")
            Return False
        End If

        If (Len(mstrMemorizedTransactionID) <> 0 And Len(mstrMemorizedTransactionID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, 434, "MemorizedTransactionID", "", "")
            Return False
        End If
        ' The parent transaction is mandatory. An empty ID is reported as a missing key, and a
        ' non-empty one must resolve through GetMemorizedTransaction.
        If (mstrMemorizedTransactionID = String.Empty) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, 434, "MemorizedTransactionID", "", "")
            Return False
        Else
            If GetMemorizedTransaction() Is Nothing Then
                Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, 434, "MemorizedTransactionID", "", "")
                Return False
            End If
        End If

        ' Reports the allowed range by passing both bounds as text to SetError; the other numeric
        ' checks below do the same.
        If mintSortOrder < mcintSortOrderMinValue Or mintSortOrder > mcintSortOrderMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, 435, "SortOrder", mcintSortOrderMinValue.ToString, mcintSortOrderMaxValue.ToString)
            Return False
        End If

        ' TransactionDetailType has no empty-string exemption: whatever is stored must be listed
        ' in the TransactionDetailType static table.
        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionDetailType, mstrTransactionDetailType)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, 436, "TransactionDetailType", "", "")
            Return False
        End If

        If (Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, 437, "AccountID", "", "")
            Return False
        End If
        ' The account is mandatory, must exist and must report IsPostable. An existing account
        ' that is not postable yields AccountWrongClassCode rather than ForeignRecordMissing.
        If (mstrAccountID = String.Empty) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, 437, "AccountID", "", "")
            Return False
        Else
            objAccount = GetAccount()
            If (objAccount Is Nothing) Then
                Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, 437, "AccountID", "", "")
                Return False
            End If
            If Not (objAccount.IsPostable) Then
                Call glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, 437, "AccountID", "", "")
                Return False
            End If
        End If

        If (Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, 438, "ContactID", "", "")
            Return False
        End If
        ' The contact is optional, so the lookup runs only when an ID is present.
        If (mstrContactID <> String.Empty) Then
            If GetContact() Is Nothing Then
                Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, 438, "ContactID", "", "")
                Return False
            End If
        End If


        ' Length is measured after the setter's trim, so 50 characters pass and 51 fail. The
        ' too-small check that follows catches an empty description.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, 439, "Description", "", "")
            Return False
        End If
        If Len(mstrDescription) < 1 Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, 439, "Description", "", "")
            Return False
        End If

        If mdecQuantity < mcdecQuantityMinValue Or mdecQuantity > mcdecQuantityMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, 440, "Quantity", mcdecQuantityMinValue.ToString, mcdecQuantityMaxValue.ToString)
            Return False
        End If

        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, 441, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If

        ' TaxCode is optional and is checked against the TaxesColumnTrans list only when
        ' non-empty. GSTUsed and PSTUsed below must always match the TaxUse list.
        If mstrTaxCode <> String.Empty Then
            If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxesColumnTrans, mstrTaxCode)) Then
                Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, 442, "TaxCode", "", "")
                Return False
            End If
        End If

        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrGSTUsed)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, 443, "GSTUsed", "", "")
            Return False
        End If

        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrPSTUsed)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, 444, "PSTUsed", "", "")
            Return False
        End If

        If mdecGSTAmount < mcdecGSTAmountMinValue Or mdecGSTAmount > mcdecGSTAmountMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, 445, "GSTAmount", mcdecGSTAmountMinValue.ToString, mcdecGSTAmountMaxValue.ToString)
            Return False
        End If

        If mdecPSTAmount < mcdecPSTAmountMinValue Or mdecPSTAmount > mcdecPSTAmountMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, 446, "PSTAmount", mcdecPSTAmountMinValue.ToString, mcdecPSTAmountMaxValue.ToString)
            Return False
        End If

        If mdecAmountWithoutPST < mcdecAmountWithoutPSTMinValue Or mdecAmountWithoutPST > mcdecAmountWithoutPSTMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, 448, "AmountWithoutPST", mcdecAmountWithoutPSTMinValue.ToString, mcdecAmountWithoutPSTMaxValue.ToString)
            Return False
        End If
        ' Reached only when every check above passed.
        Return True

    End Function


    ''' <summary>
    ''' Deletion requires only that a row with this detail ID exists in
    ''' prvGXMemorizedTransactionDetails; no other field is validated.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If (prvGXMemorizedTransactionDetails.Exists(mstrMemorizedTransactionDetailID) = False) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The lookup helpers turn an empty ID into Nothing without a lookup and otherwise fetch by
    ''' key. A caller therefore cannot tell an empty ID from an unmatched one by the result alone.
    ''' </summary>
    Public Function GetMemorizedTransaction() As clsGXMemorizedTransactions
        If (mstrMemorizedTransactionID = String.Empty) Then
            Return Nothing
        End If
        Return prvGXMemorizedTransactions.GetByKey(mstrMemorizedTransactionID)
    End Function

    Public Function GetAccount() As clsGXAccounts
        If (mstrAccountID = String.Empty) Then
            Return Nothing
        End If
        Return prvGXAccounts.GetByKey(mstrAccountID)
    End Function

    Public Function GetContact() As clsGXContacts
        If (mstrContactID = String.Empty) Then
            Return Nothing
        End If
        Return prvGXContacts.GetByKey(mstrContactID)
    End Function

    ''' <summary>
    ''' The detail ID is the list key, so lines not yet given an ID all share the empty key.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrMemorizedTransactionDetailID
    End Function

    ''' <summary>
    ''' MemberwiseClone copies fields shallowly. The Payments list and the CapitalAsset,
    ''' CCASchedule101 and InventoryDetails objects are shared with the copy, while strings and
    ''' numbers are independent.
    ''' </summary>
    Public Function Clone() As clsGXMemorizedTransactionDetails
        Return CType(MemberwiseClone(), clsGXMemorizedTransactionDetails)
    End Function

    ''' <summary>
    ''' Assigns the arguments straight to the fields, bypassing the setters, so values are stored
    ''' untrimmed and unrounded and Nothing stays Nothing. RowID and the detail ID keep their empty
    ''' initial values.
    ''' </summary>
    Public Sub New(ByVal strMemorizedTransactionID As String, ByVal intSortOrder As Integer, ByVal strTransactionDetailType As String, ByVal strAccountID As String, _
                   ByVal strContactID As String, ByVal strDescription As String, ByVal decQuantity As Decimal, ByVal decAmount As Decimal, ByVal strTaxCode As String, ByVal strGSTUsed As String, _
                   ByVal strPSTUsed As String, ByVal decGSTAmount As Decimal, ByVal decPSTAmount As Decimal, ByVal blnAddPST As Boolean, ByVal decAmountWithoutPST As Decimal)
        mstrMemorizedTransactionID = strMemorizedTransactionID
        mintSortOrder = intSortOrder
        mstrTransactionDetailType = strTransactionDetailType
        mstrAccountID = strAccountID
        mstrContactID = strContactID
        mstrDescription = strDescription
        mdecQuantity = decQuantity
        mdecAmount = decAmount
        mstrTaxCode = strTaxCode
        mstrGSTUsed = strGSTUsed
        mstrPSTUsed = strPSTUsed
        mdecGSTAmount = decGSTAmount
        mdecPSTAmount = decPSTAmount
        mblnAddPST = blnAddPST
        mdecAmountWithoutPST = decAmountWithoutPST
    End Sub

    ''' <summary>
    ''' Gives the three tax fields starting codes. Every other field keeps its declared initial
    ''' value, so TransactionDetailType stays Nothing until it is set.
    ''' </summary>
    Public Sub New()
        mstrTaxCode = "U"
        mstrGSTUsed = "N"
        mstrPSTUsed = "N"
    End Sub

    ''' <summary>
    ''' Backed by mstrOriginalColumn, which is declared further down; the value is stored as given,
    ''' with no trimming.
    ''' </summary>
    Public Property OriginalColumn() As String
        Get
            Return mstrOriginalColumn
        End Get
        Set(value As String)
            mstrOriginalColumn = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the ID setters above, this setter turns Nothing into an empty string but does not
    ''' trim.
    ''' </summary>
    Private mstrAgriStabilityCommodityID As String = String.Empty
    Public Property AgriStabilityCommodityID() As String
        Get
            Return mstrAgriStabilityCommodityID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAgriStabilityCommodityID = String.Empty
            Else
                mstrAgriStabilityCommodityID = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as given, Nothing included.
    ''' </summary>
    Private mstrInventoryTransactionType As String
    Public Property InventoryTransactionType() As String
        Get
            Return mstrInventoryTransactionType
        End Get
        Set(value As String)
            mstrInventoryTransactionType = value
        End Set
    End Property
    ''' <summary>
    ''' Same rule as AgriStabilityCommodityID: Nothing becomes empty, other text is kept untrimmed.
    ''' </summary>
    Private mstrCapitalAssetID As String = String.Empty
    Public Property CapitalAssetID() As String
        Get
            Return mstrCapitalAssetID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCapitalAssetID = String.Empty
            Else
                mstrCapitalAssetID = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Holds an object reference directly and is not resolved from CapitalAssetID; GetCapitalAsset
    ''' does that lookup separately.
    ''' </summary>
    Private mobjCapitalAsset As clsGXCapitalAssets
    Public Property CapitalAsset() As clsGXCapitalAssets
        Get
            Return mobjCapitalAsset
        End Get
        Set(value As clsGXCapitalAssets)
            mobjCapitalAsset = value
        End Set
    End Property
    Private mobjCCASchedule101 As clsGXCCASchedule
    Public Property CCASchedule101() As clsGXCCASchedule
        Get
            Return mobjCCASchedule101
        End Get
        Set(value As clsGXCCASchedule)
            mobjCCASchedule101 = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until assigned. HasNewPayments passes whatever list is held here to
    ''' mgrGXChargesAndPayments.
    ''' </summary>
    Private mlstPayments As List(Of clsGXChargesAndPayments)
    Public Property Payments() As List(Of clsGXChargesAndPayments)
        Get
            Return mlstPayments
        End Get
        Set(value As List(Of clsGXChargesAndPayments))
            mlstPayments = value
        End Set
    End Property

    Public ReadOnly Property HasNewPayments() As Boolean
        Get
            Return mgrGXChargesAndPayments.HasNewPayments(Payments)
        End Get
    End Property

    Private mdecScreenAmount As Decimal

    Private mobjInventoryDetails As clsGXInventoryDetails
    Public Property InventoryDetails() As clsGXInventoryDetails
        Get
            Return mobjInventoryDetails
        End Get
        Set(value As clsGXInventoryDetails)
            mobjInventoryDetails = value
        End Set
    End Property
    ''' <summary>
    ''' A plain stored value, not computed from Amount or Quantity.
    ''' </summary>
    Private mdecTotal As Decimal
    Public Property Total() As Decimal
        Get
            Return mdecTotal
        End Get
        Set(value As Decimal)
            mdecTotal = value
        End Set
    End Property
    Private mdecGSTPrecise As Decimal
    ''' <summary>
    ''' Nothing for a Decimal is zero, so both tests match only a zero value, and then the rounded
    ''' GSTAmount is returned instead. For example, with GSTPrecise never set and GSTAmount at 5.25,
    ''' the getter returns 5.25.
    ''' </summary>
    Public Property GSTPrecise() As Decimal
        Get
            If mdecGSTPrecise = Nothing Or mdecGSTPrecise = 0 Then
                Return mdecGSTAmount
            End If
            Return mdecGSTPrecise
        End Get
        Set(value As Decimal)
            mdecGSTPrecise = value
        End Set
    End Property
    Private mdecPSTPrecise As Decimal
    ''' <summary>
    ''' Same fallback as GSTPrecise, using PSTAmount.
    ''' </summary>
    Public Property PSTPrecise() As Decimal
        Get
            If mdecPSTPrecise = Nothing Or mdecPSTPrecise = 0 Then
                Return mdecPSTAmount
            End If
            Return mdecPSTPrecise
        End Get
        Set(value As Decimal)
            mdecPSTPrecise = value
        End Set
    End Property
    Private mdecAmountWithoutPSTPrecise As Decimal
    ''' <summary>
    ''' Backed by mdecAmountWithoutPSTPrecise, not mdecTotal. When that field is zero and
    ''' AmountWithoutPST is not, AmountWithoutPST is returned; when both are zero the result is
    ''' zero.
    ''' </summary>
    Public Property TotalPrecise() As Decimal
        Get
            If mdecAmountWithoutPST <> 0 And mdecAmountWithoutPSTPrecise = 0 Then
                Return mdecAmountWithoutPST
            End If
            Return mdecAmountWithoutPSTPrecise
        End Get
        Set(value As Decimal)
            mdecAmountWithoutPSTPrecise = value
        End Set
    End Property

    ''' <summary>
    ''' Adds the stored Total to the rounded tax amounts, not the precise ones: Total 100, GSTAmount
    ''' 5 and PSTAmount 7 give 112.
    ''' </summary>
    Public ReadOnly Property TotalGSTPST() As Decimal
        Get
            Return Total + GSTAmount + PSTAmount
        End Get
    End Property

    Private mstrOriginalColumn As String = String.Empty
    ''' <summary>
    ''' Follows the same pattern as the other lookups: an empty ID gives Nothing without a lookup.
    ''' </summary>
    Public Function GetCapitalAsset() As clsGXCapitalAssets
        If (mstrCapitalAssetID = String.Empty) Then
            Return Nothing
        End If
        Return prvGXCapitalAssets.GetByKey(mstrCapitalAssetID)
    End Function

    ''' <summary>
    ''' Delegates to the general check. When that check fails on a too-short Description, the error
    ''' is set again with the same code and field plus this line's SortOrder, so the report
    ''' identifies the line. Any other failure passes through as the general check recorded it.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If (IsValidForInsertUpdateGen() = False) Then
            If (glbError.ErrorCode = utlMsgBase.DatagenNew.StringTooSmallForField) Then
                If (glbError.ErrorField = menmFields.Description) Then
                    Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, glbError.ErrorField, mintSortOrder, "", "", "")
                End If
            End If
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Updates are held to exactly the insert rules.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        Return IsValidForInsert()
    End Function

    Public Function IsValidForDelete() As Boolean

        If (IsValidForDeleteGen() = False) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Orders lines by ascending SortOrder, so a line with 2 compared to one with 5 gives a
    ''' negative result. Any argument that is not this class, Nothing included, throws
    ''' ArgumentException, since TryCast yields Nothing for it.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo

        Dim objMemorizedTransactionDetail As clsGXMemorizedTransactionDetails

        objMemorizedTransactionDetail = TryCast(obj, clsGXMemorizedTransactionDetails)
        If (objMemorizedTransactionDetail Is Nothing) Then
            Throw New ArgumentException("Object is not clsGXMemorizedTransactionDetails")
        End If
        Return SortOrder.CompareTo(objMemorizedTransactionDetail.SortOrder)

    End Function

End Class
End Namespace
