Imports System.Data.SqlServerCe
Namespace AEDB
''' <summary>
''' One line of a transaction. Field checks run before the business rules, and each failure leaves
''' its code and field number in glbError for the screen to show.
''' </summary>
Friend Class clsGXTransactionDetails
#Region "    Class Member Variables"
    ' Private member variables
    ' Declare member variables.  Assign default values to dates and
    ' strings.  Otherwise, if a value is not read by the data reader
    ' and set, the variable may be set to nothing and as such the
    ' varible will not be defined nicely for not null term.
    ' I like to declare variables in a specific order assuming it is legal to do so, in 
    ' the order as they are declared in the class defintion module and database.
    ' RowID first then the primary key expanded as it is in the class module (columns 
    ' defined in the order) followed by other columns in the database definition (not 
    ' necessarily the same as the class definition - for ease of reading the database 
    ' definition).
    Protected mstrRowID As String
    Protected mstrTransactionDetailID As String
    Protected mstrTransactionID As String
    Protected mstrTransactionDetailType As String
    Protected mstrAccountID As String
    Protected mstrContactID As String
    Protected mstrDescription As String
    Protected mdecQuantity As Decimal
    Protected mstrQuantityLabel As String
    Protected mdecAmount As Decimal
    Protected mdecScreenAmount As Decimal
    Protected mdecGSTAmount As Decimal
    Protected mdecScreenGSTAmount As Decimal
    Protected mdecPSTAmount As Decimal
    Protected mdecScreenPSTAmount As Decimal
    Protected mstrPSTUsed As String
    Protected mstrScreenPSTUsed As String
    Protected mblnScreenPSTChecked As Boolean
    Protected mstrGSTUsed As String
    Protected mstrTaxCode As String
    Protected mintDetailRowOrder As Integer
    Protected mintDetailRowGroup As Integer
    Protected mstrDetailRowParentID As String
    Protected mstrDetailRowType As String
    Protected mstrGSTRemittanceID As String
    Protected mstrPSTRemittanceID As String
    Protected mstrColumn As String
    Protected mstrCapitalAssetID As String
    Protected mstrInventoryTransactionType As String
    Protected mstrAgriStabilityCommodityID As String
    Protected mstrTransactionDetailIDBeingReversed As String
    Protected mstrTransactionIDBeingPaidOff As String
    Protected mstrItemClearedOnBankRec As String
    ' Declare class level enumeration representing the table column names.
    ' The values represent the error message number specifically assigned to the database column.
    ' Note - Error Messages assigned to columns start at 790 +column order
    Friend Enum menmFields
        ' Primary Key Expanded
        RowID = 790
        ''' <summary>
        ''' Each member counts up from RowID = 790, so this one is 791 and ItemClearedOnBankRec is
        ''' 822. These are the field numbers passed to glbError.SetError below. Inserting or
        ''' reordering a member shifts every later number and breaks the literal numbers used in the
        ''' checks.
        ''' </summary>
        TransactionDetailID
        ' Key contained Columns
        TransactionID
        ' All Other Table Columns
        TransactionDetailType
        AccountID
        ContactID

        Description
        Quantity
        QuantityLabel
        Amount
        ScreenAmount
        GSTAmount
        ScreenGSTAmount
        PSTAmount
        ScreenPSTAmount
        PSTUsed
        ScreenPSTUsed
        ScreenPSTChecked
        GSTUsed
        TaxCode
        DetailRowOrder
        DetailRowGroup
        DetailRowParentID
        DetailRowType
        GSTRemittanceID
        PSTRemittanceID
        'User Interface / Business Rule Defaulting
        Column
        CapitalAssetID
        'GenX 8.1.4
        InventoryTransactionType
        'GenX 9.5.0
        AgriStabilityCommodityID
        'GenX 10.5.9
        TransactionDetailIDBeingReversed
        TransactionIDBeingPaidOff
        'GenX 11.0.4
        ItemClearedOnBankRec
    End Enum
#End Region
#Region "    Generated Get and Set"
    ' Declare the field level properties and the database/class column relations.
    ' See the clsDbCommon class documentation for details.
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Every string setter turns Nothing into an empty string and trims the text. Length
            ' checks and "= String.Empty" tests therefore see the trimmed value, and "   " counts
            ' as empty.
            If Value Is Nothing Then mstrRowID = String.Empty _
            Else mstrRowID = Value.Trim()
        End Set
    End Property
    Public Property TransactionDetailID() As String
        Get
            Return mstrTransactionDetailID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrTransactionDetailID = String.Empty _
            Else mstrTransactionDetailID = Value.Trim()
        End Set
    End Property
    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrTransactionID = String.Empty _
            Else mstrTransactionID = Value.Trim()
        End Set
    End Property
    Public Property TransactionDetailType() As String
        Get
            Return mstrTransactionDetailType
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrTransactionDetailType = String.Empty _
            Else mstrTransactionDetailType = Value.Trim()
        End Set
    End Property
    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrAccountID = String.Empty _
            Else mstrAccountID = Value.Trim()
        End Set
    End Property
    Public Property ContactID() As String
        Get
            Return mstrContactID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrContactID = String.Empty _
            Else mstrContactID = Value.Trim()
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrDescription = String.Empty _
            Else mstrDescription = Value.Trim()
        End Set
    End Property
    ''' <summary>
    ''' Math.Round on a Decimal rounds half to even, so 2.0005 becomes 2.000 and 2.0015 becomes
    ''' 2.002. The constructors write the field directly and skip this rounding.
    ''' </summary>
    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            ' Limit the precision to 3 decimal places (for the control's format of DecimalPlaces=4)
            mdecQuantity = Math.Round(Value, 3)
        End Set
    End Property
    Public Property QuantityLabel() As String
        Get
            Return mstrQuantityLabel
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrQuantityLabel = String.Empty _
            Else mstrQuantityLabel = Value.Trim()
        End Set
    End Property
    ''' <summary>
    ''' Rounds half to even at 4 places, so 10.12345 becomes 10.1234. Validation still allows only 0
    ''' to 99999999.99.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Limit the precision to 4 decimal places (for the control's format of DecimalPlaces=4)
            mdecAmount = Math.Round(Value, 4)
        End Set
    End Property
    Public Property ScreenAmount() As Decimal
        Get
            Return mdecScreenAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Limit the precision to 4 decimal places (for the control's format of DecimalPlaces=4)
            mdecScreenAmount = Math.Round(Value, 4)
        End Set
    End Property
    Public Property GSTAmount() As Decimal
        Get
            Return mdecGSTAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Limit the precision to 4 decimal places (for the control's format of DecimalPlaces=4)
            mdecGSTAmount = Math.Round(Value, 4)
        End Set
    End Property
    Public Property ScreenGSTAmount() As Decimal
        Get
            Return mdecScreenGSTAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Limit the precision to 4 decimal places (for the control's format of DecimalPlaces=4)
            mdecScreenGSTAmount = Math.Round(Value, 4)
        End Set
    End Property
    Public Property PSTAmount() As Decimal
        Get
            Return mdecPSTAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Limit the precision to 4 decimal places (for the control's format of DecimalPlaces=4)
            mdecPSTAmount = Math.Round(Value, 4)
        End Set
    End Property
    Public Property ScreenPSTAmount() As Decimal
        Get
            Return mdecScreenPSTAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Limit the precision to 4 decimal places (for the control's format of DecimalPlaces=4)
            mdecScreenPSTAmount = Math.Round(Value, 4)
        End Set
    End Property
    Public Property PSTUsed() As String
        Get
            Return mstrPSTUsed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrPSTUsed = String.Empty _
            Else mstrPSTUsed = Value.Trim()
        End Set
    End Property
    Public Property ScreenPSTUsed() As String
        Get
            Return mstrScreenPSTUsed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrScreenPSTUsed = String.Empty _
            Else mstrScreenPSTUsed = Value.Trim()
        End Set
    End Property
    Public Property ScreenPSTChecked() As Boolean
        Get
            Return mblnScreenPSTChecked
        End Get
        Set(ByVal Value As Boolean)
            mblnScreenPSTChecked = Value
        End Set
    End Property
    Public Property GSTUsed() As String
        Get
            Return mstrGSTUsed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrGSTUsed = String.Empty _
            Else mstrGSTUsed = Value.Trim()
        End Set
    End Property
    Public Property TaxCode() As String
        Get
            Return mstrTaxCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrTaxCode = String.Empty _
            Else mstrTaxCode = Value.Trim()
        End Set
    End Property
    Public Property DetailRowOrder() As Integer
        Get
            Return mintDetailRowOrder
        End Get
        Set(ByVal Value As Integer)
            mintDetailRowOrder = Value
        End Set
    End Property
    Public Property DetailRowGroup() As Integer
        Get
            Return mintDetailRowGroup
        End Get
        Set(ByVal Value As Integer)
            mintDetailRowGroup = Value
        End Set
    End Property
    Public Property DetailRowParentID() As String
        Get
            Return mstrDetailRowParentID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrDetailRowParentID = String.Empty _
            Else mstrDetailRowParentID = Value.Trim()
        End Set
    End Property
    Public Property DetailRowType() As String
        Get
            Return mstrDetailRowType
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrDetailRowType = String.Empty _
            Else mstrDetailRowType = Value.Trim()
        End Set
    End Property
    Public Property GSTRemittanceID() As String
        Get
            Return mstrGSTRemittanceID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrGSTRemittanceID = String.Empty _
            Else mstrGSTRemittanceID = Value.Trim()
        End Set
    End Property
    Public Property PSTRemittanceID() As String
        Get
            Return mstrPSTRemittanceID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrPSTRemittanceID = String.Empty _
            Else mstrPSTRemittanceID = Value.Trim()
        End Set
    End Property
    Public Property Column() As String
        Get
            Return mstrColumn
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrColumn = String.Empty _
            Else mstrColumn = Value.Trim()
        End Set
    End Property
    Public Property CapitalAssetID() As String
        Get
            Return mstrCapitalAssetID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrCapitalAssetID = String.Empty _
            Else mstrCapitalAssetID = Value.Trim()
        End Set
    End Property
    'GenX 8.1.4
    Public Property InventoryTransactionType() As String
        Get
            Return mstrInventoryTransactionType
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrInventoryTransactionType = String.Empty _
            Else mstrInventoryTransactionType = Value.Trim()
        End Set
    End Property
    Public Property AgriStabilityCommodityID() As String
        Get
            Return mstrAgriStabilityCommodityID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrAgriStabilityCommodityID = String.Empty _
            Else mstrAgriStabilityCommodityID = Value.Trim()
        End Set
    End Property
    'GenX 10.5.9
    Public Property TransactionDetailIDBeingReversed() As String
        Get
            Return mstrTransactionDetailIDBeingReversed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrTransactionDetailIDBeingReversed = String.Empty _
            Else mstrTransactionDetailIDBeingReversed = Value.Trim()
        End Set
    End Property
    Public Property TransactionIDBeingPaidOff() As String
        Get
            Return mstrTransactionIDBeingPaidOff
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrTransactionIDBeingPaidOff = String.Empty _
            Else mstrTransactionIDBeingPaidOff = Value.Trim()
        End Set
    End Property
    'GenX 11.0.4
    Public Property ItemClearedOnBankRec() As String
        Get
            Return mstrItemClearedOnBankRec
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrItemClearedOnBankRec = String.Empty _
            Else mstrItemClearedOnBankRec = Value.Trim()
        End Set
    End Property
#End Region
#Region "    IsValidGen"
    ' Declare table constants min/max values.  Then assign to class properties.
    ' Observe uniform constant naming as these are a 'must' as standards are
    ' checked routinely.  Exposed constants make it easier for coders to write
    ' code that uses these values to validate user input.
    Friend Const mcintDescriptionMinLength As Integer = 1
    ''' <summary>
    ''' The Friend constants are exposed so input controls can use the same limits. The Quantity,
    ''' Amount, DetailRowOrder and DetailRowGroup checks use their own literal bounds, so changing
    ''' those constants alone does not change what is accepted.
    ''' </summary>
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcdecQuantityMinValue As Decimal = 0D
    Friend Const mcdecQuantityMaxValue As Decimal = 99999999999.999D
    Friend Const mcdecAmountMinValue As Decimal = 0D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcintQuantityLabelMinLength As Integer = 0
    Friend Const mcintQuantityLabelMaxLength As Integer = 10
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
    Friend Const mcintDetailRowOrderMinValue As Integer = 1
    Friend Const mcintDetailRowOrderMaxValue As Integer = 99999999
    Friend Const mcintDetailRowGroupMinValue As Integer = 0
    Friend Const mcintDetailRowGroupMaxValue As Integer = 99999999
    ''' <summary>
    ''' Checks stop at the first failure, so only one error is reported per call. The order of the
    ''' checks decides which error the user sees.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Validate and return value indicating whether or not the values are
        ' valid for update or insert.
        ' Declare local variables for error reporting.
        Dim objTransactionDetailCompare As clsGXTransactionDetails
        ' Check fields for missing or invalid values.
        objTransactionDetailCompare = Nothing
        Dim deccQuantityMinValue0 As Decimal
        Dim deccScreenAmountMinValue2 As Decimal
        Dim intDetailRowOrderMinValue18 As Integer
        Dim intDetailRowOrderMaxValue19 As Integer
        Dim intDetailRowGroupMinValue20 As Integer
        Dim intDetailRowGroupMaxValue21 As Integer
        ' Check RowID
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            ' A key must be empty or exactly 36 characters. Only then is it looked up as a parent
            ' row.
            glbError.SetError(4754, 790, "RowID")
            Return False
        End If
        ' Check TransactionDetailID
        If (Len(mstrTransactionDetailID) <> 0) And (Len(mstrTransactionDetailID) <> 36) Then
            glbError.SetError(4754, 791, "TransactionDetailID")
            Return False
        End If
        ' Check TransactionID
        If (Len(mstrTransactionID) <> 0) And (Len(mstrTransactionID) <> 36) Then
            glbError.SetError(4754, 792, "TransactionID")
            Return False
        End If
        ' This runs after the length test. A malformed TransactionID reports 4754, an empty one
        ' reports 3033, and only a well-formed, non-empty key reaches the lookup.
        If mstrTransactionID = String.Empty Then
            glbError.SetError(3033, 792, "TransactionID")
            Return False
        End If
        If GetTransaction() Is Nothing Then
            glbError.SetError(3018, 792, "TransactionID")
            Return False
        End If
        ' Check TransactionDetailType
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionDetailType, mstrTransactionDetailType) = False Then
            glbError.SetError(3029, 793, "TransactionDetailType")
            Return False
        End If
        ' Check AccountID
        If (Len(mstrAccountID) <> 0) And (Len(mstrAccountID) <> 36) Then
            glbError.SetError(4754, 794, "AccountID")
            Return False
        End If
        If mstrAccountID = String.Empty Then
            glbError.SetError(3033, 794, "AccountID")
            Return False
        End If
        Dim objAccount As clsGXAccounts = GetAccount()
        If objAccount Is Nothing Then
            glbError.SetError(3018, 794, "AccountID")
            Return False
        End If
        ' The account must exist and also be postable. An existing non-postable account fails with
        ' 4764.
        If objAccount.IsPostable = False Then
            glbError.SetError(4764, 794, "AccountID")
            Return False
        End If
        ' Check ContactID
        If (Len(mstrContactID) <> 0) And (Len(mstrContactID) <> 36) Then
            glbError.SetError(4754, 795, "ContactID")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrContactID <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetContact() Is Nothing Then
                glbError.SetError(3018, 795, "ContactID")
                Return False
            End If
        End If
        ' Check Description
        ' Check valid length
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(3014, 796, "Description")
            Return False
        End If
        If Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(4751, 796, "Description")
            Return False
        End If
        ' Check Quantity
        If (mdecQuantity < 0) Or (mdecQuantity > mcdecQuantityMaxValue) Then
            ' The lower bound is the literal 0, so quantities must never be negative. Sign is
            ' carried by Column, not by Quantity.
            deccQuantityMinValue0 = 0
            glbError.SetError(4752, 797, "Quantity", deccQuantityMinValue0.ToString(), _
                        mcdecQuantityMaxValue.ToString())
            Return False
        End If
        ' Check QuantityLabel
        ' Check valid length
        If Len(mstrQuantityLabel) > mcintQuantityLabelMaxLength Then
            glbError.SetError(3014, 798, "QuantityLabel")
            Return False
        End If
        If Len(mstrQuantityLabel) < 0 Then
            glbError.SetError(4751, 798, "QuantityLabel")
            Return False
        End If
        ' Check Amount
        If (mdecAmount < 0) Or (mdecAmount > mcdecAmountMaxValue) Then
            ' Amount is stored unsigned, 0 to 99999999.99, with Column giving debit or credit.
            ' ScreenAmount below may be negative.
            deccScreenAmountMinValue2 = 0
            glbError.SetError(4752, 799, "Amount", deccScreenAmountMinValue2.ToString(), _
                        mcdecAmountMaxValue.ToString())
            Return False
        End If
        ' Check ScreenAmount
        If (mdecScreenAmount < mcdecScreenAmountMinValue) Or (mdecScreenAmount > mcdecScreenAmountMaxValue) Then
            glbError.SetError(4752, 800, "ScreenAmount", mcdecScreenAmountMinValue.ToString(), _
                        mcdecScreenAmountMaxValue.ToString())
            Return False
        End If
        ' Check GSTAmount
        If (mdecGSTAmount < mcdecGSTAmountMinValue) Or (mdecGSTAmount > mcdecGSTAmountMaxValue) Then
            glbError.SetError(4752, 801, "GSTAmount", mcdecGSTAmountMinValue.ToString(), _
                        mcdecGSTAmountMaxValue.ToString())
            Return False
        End If
        ' Check ScreenGSTAmount
        If (mdecScreenGSTAmount < mcdecScreenGSTAmountMinValue) Or (mdecScreenGSTAmount > mcdecScreenGSTAmountMaxValue) Then
            glbError.SetError(4752, 802, "ScreenGSTAmount", mcdecScreenGSTAmountMinValue.ToString(), _
                        mcdecScreenGSTAmountMaxValue.ToString())
            Return False
        End If
        ' Check PSTAmount
        If (mdecPSTAmount < mcdecPSTAmountMinValue) Or (mdecPSTAmount > mcdecPSTAmountMaxValue) Then
            glbError.SetError(4752, 803, "PSTAmount", mcdecPSTAmountMinValue.ToString(), _
                        mcdecPSTAmountMaxValue.ToString())
            Return False
        End If
        ' Check ScreenPSTAmount
        If (mdecScreenPSTAmount < mcdecScreenPSTAmountMinValue) Or (mdecScreenPSTAmount > mcdecScreenPSTAmountMaxValue) Then
            glbError.SetError(4752, 804, "ScreenPSTAmount", mcdecScreenPSTAmountMinValue.ToString(), _
                        mcdecScreenPSTAmountMaxValue.ToString())
            Return False
        End If
        ' Check PSTUsed
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrPSTUsed) = False Then
            ' PSTUsed, ScreenPSTUsed and GSTUsed must always be in the TaxUse list. The default
            ' constructor sets them to "N" so a new row can pass.
            glbError.SetError(3029, 805, "PSTUsed")
            Return False
        End If
        ' Check ScreenPSTUsed
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrScreenPSTUsed) = False Then
            glbError.SetError(3029, 806, "ScreenPSTUsed")
            Return False
        End If
        ' Check GSTUsed
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrGSTUsed) = False Then
            ' Field number 807 belongs to ScreenPSTChecked, which is not checked, so GSTUsed
            ' reports 808.
            glbError.SetError(3029, 808, "GSTUsed")
            Return False
        End If
        ' TaxCode was included
        If mstrTaxCode <> String.Empty Then
            ' Make sure TaxCode value in list (of Static)
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxesColumnTrans, mstrTaxCode) = False Then
                glbError.SetError(3029, 809, "TaxCode")
                Return False
            End If
        End If
        ' Check DetailRowOrder
        If (mintDetailRowOrder < 1) Or (mintDetailRowOrder > 99999999) Then
            ' Order starts at 1 while Group may be 0. Both stop at 99999999.
            intDetailRowOrderMinValue18 = 1
            intDetailRowOrderMaxValue19 = 99999999
            glbError.SetError(4752, 810, "DetailRowOrder", intDetailRowOrderMinValue18.ToString(), _
                        intDetailRowOrderMaxValue19.ToString())
            Return False
        End If
        ' Check DetailRowGroup
        If (mintDetailRowGroup < 0) Or (mintDetailRowGroup > 99999999) Then
            intDetailRowGroupMinValue20 = 0
            intDetailRowGroupMaxValue21 = 99999999
            glbError.SetError(4752, 811, "DetailRowGroup", intDetailRowGroupMinValue20.ToString(), _
                        intDetailRowGroupMaxValue21.ToString())
            Return False
        End If
        ' Check DetailRowParentID
        If (Len(mstrDetailRowParentID) <> 0) And (Len(mstrDetailRowParentID) <> 36) Then
            glbError.SetError(4754, 812, "DetailRowParentID")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrDetailRowParentID <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetDetailRowParent() Is Nothing Then
                glbError.SetError(3018, 812, "DetailRowParentID")
                Return False
            End If
        End If
        ' Check DetailRowType
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionEditType, mstrDetailRowType) = False Then
            glbError.SetError(3029, 813, "DetailRowType")
            Return False
        End If
        ' Check GSTRemittanceID
        If (Len(mstrGSTRemittanceID) <> 0) And (Len(mstrGSTRemittanceID) <> 36) Then
            glbError.SetError(4754, 814, "GSTRemittanceID")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrGSTRemittanceID <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetGSTRemittance() Is Nothing Then
                glbError.SetError(3018, 814, "GSTRemittanceID")
                Return False
            End If
        End If
        ' Check PSTRemittanceID
        If (Len(mstrPSTRemittanceID) <> 0) And (Len(mstrPSTRemittanceID) <> 36) Then
            glbError.SetError(4754, 815, "PSTRemittanceID")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrPSTRemittanceID <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetPSTRemittance() Is Nothing Then
                glbError.SetError(3018, 815, "PSTRemittanceID")
                Return False
            End If
        End If
        ' Check Column
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Column, mstrColumn) = False Then
            glbError.SetError(3029, 816, "Column")
            Return False
        End If
        ' Check CapitalAssetID
        If (Len(mstrCapitalAssetID) <> 0) And (Len(mstrCapitalAssetID) <> 36) Then
            glbError.SetError(4754, 817, "CapitalAssetID")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrCapitalAssetID <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetCapitalAsset() Is Nothing Then
                glbError.SetError(3018, 817, "CapitalAssetID")
                Return False
            End If
        End If
        ' Check InventoryTransactionType
        ' GenX 8.1.4
        If mstrInventoryTransactionType <> String.Empty Then
            ' Make sure valid form type
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.InventoryTransactionType, mstrInventoryTransactionType) = False Then
                glbError.SetError(3029, 818, "InventoryTransactionType")
                Return False
            End If
        End If
        ' Check AgriStabilityCommodityID
        ' GenX 9.5.0
        If (Len(mstrAgriStabilityCommodityID) <> 0) And (Len(mstrAgriStabilityCommodityID) <> 36) Then
            glbError.SetError(4754, 819, "AgriStabilityCommodityID")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrAgriStabilityCommodityID <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetAgriStabilityCommodity() Is Nothing Then
                glbError.SetError(3018, 819, "AgriStabilityCommodityID")
                Return False
            End If
        End If
        ' Check TransactionDetailIDBeingReversed
        ' GenX 10.5.9
        If (Len(mstrTransactionDetailIDBeingReversed) <> 0) And (Len(mstrTransactionDetailIDBeingReversed) <> 36) Then
            glbError.SetError(4754, 820, "TransactionDetailIDBeingReversed")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrTransactionDetailIDBeingReversed <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetTransactionDetailBeingReversed() Is Nothing Then
                glbError.SetError(3018, 820, "TransactionDetailIDBeingReversed")
                Return False
            End If
        End If
        ' Check TransactionIDBeingPaidOff
        If (Len(mstrTransactionIDBeingPaidOff) <> 0) And (Len(mstrTransactionIDBeingPaidOff) <> 36) Then
            glbError.SetError(4754, 821, "TransactionIDBeingPaidOff")
            Return False
        End If
        ' All other foreign keys are optional.  No requirement for them
        ' to point to a specific parent if a reference value is provided or not.
        ' Check for nothing
        If mstrTransactionIDBeingPaidOff <> String.Empty Then
            ' Make sure valid foreign key pointer
            If GetTransactionBeingPaidOff() Is Nothing Then
                glbError.SetError(3018, 821, "TransactionIDBeingPaidOff")
                Return False
            End If
        End If
        ' Check ItemClearedOnBankRec
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.BankRecCleared, mstrItemClearedOnBankRec) = False Then
            glbError.SetError(3029, 822, "ItemClearedOnBankRec")
            Return False
        End If
        ' Check for unique ID index on (TransactionID, DetailRowOrder)
        ' If there is a record in table matching this, there is a violation 
        ' of the unique index IX_TransactionDetails2, so set appropriate error message and
        ' return false as a validation error failure.
        ' Get object by unique key (if it exists)
        objTransactionDetailCompare = prvGXTransactionDetails.GetByTransactionIDDetailRowOrder(mstrTransactionID, mintDetailRowOrder)
        ' If not nothing (found a matching row) and different to this row (diff primary key)
        If Not objTransactionDetailCompare Is Nothing AndAlso objTransactionDetailCompare.RowID <> mstrRowID Then
            ' A new row has an empty RowID, so any existing row with the same TransactionID and
            ' DetailRowOrder conflicts. An existing row conflicts only with a row other than
            ' itself.
            glbError.SetError(4877, 792, "TransactionID, DetailRowOrder")
            Return False
        End If
        ' Passed (successful) validation
        Return True
    End Function
#End Region
#Region "    IsValidForDeleteGen"
    ''' <summary>
    ''' The existence check comes first, so a missing row reports 3017 and not a child conflict.
    ''' After that, the first child table found with rows decides the message, and any count above
    ''' zero blocks the delete.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        ' Validate and return value indicating whether or not the values are
        ' valid for delete.  This function includes checking for dependent
        ' child rows existing.
        ' Check fields for missing or invalid values.
        ' Check for existance of transaction to update or delete.
        If prvGXTransactionDetails.Exists(mstrTransactionDetailID) = False Then
            glbError.SetError(3017)
            Return False
        End If
        ' Check that dependent child table do not have rows for all factor type
        ' parent keys.  This table is the parent table in an (1,N) relationship
        ' and as such the row is required for the child table.
        ' TransactionDetails via DetailRowParentID index
        If prvGXTransactionDetails.CountByDetailRowParentID(mstrTransactionDetailID) > 0 Then
            ' Child rows exist - restricted delete - set error and return false
            glbError.SetError(3016, 791, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails))
            ' Another detail row that names this one as its parent blocks deletion.
            Return False
        End If
        ' TransactionDetails via TransactionDetailIDBeingReversed index
        If prvGXTransactionDetails.CountByTransactionDetailIDBeingReversed(mstrTransactionDetailID) > 0 Then
            ' Child rows exist - restricted delete - set error and return false
            glbError.SetError(3016, 791, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails))
            ' A detail row that reverses this one also blocks deletion.
            Return False
        End If
        ' TransactionCommodities via TransactionDetailID index
        If prvGXTransactionCommodities.CountByTransactionDetailID(mstrTransactionDetailID) > 0 Then
            ' Child rows exist - restricted delete - set error and return false
            glbError.SetError(3016, 791, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionCommodities))
            Return False
        End If
        ' BankRecDetails via TransactionDetailID index
        If prvGXBankRecDetails.CountByTransactionDetailID(mstrTransactionDetailID) > 0 Then
            ' Child rows exist - restricted delete - set error and return false
            glbError.SetError(3016, 791, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecDetails))
            Return False
        End If
        'AgriStabilityPEIPerishableSales via TransactionDetailID index
        If prvGXAgriStabilityPEIPerishableSales.CountByTransactionDetailID(mstrTransactionDetailID) > 0 Then
            ' Child rows exist - restricted delete - set error and return false
            glbError.SetError(3016, 791, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales))
            Return False
        End If
        ' Passed (successful) validation
        Return True
    End Function
#End Region
#Region "    GetAllRelationObjectsGen"
    ' Parent cache objects are returned as read only and are not editable.  
    ' Otherwise, you'd be editing another instance of an object than the one
    ' stored in the cache.  Editing values of a cached object must be done on the 
    ' cache object.  Each time a database get is called, there would be a new 
    ' copy of that object (not the same as the copy in the cache) and any 
    ' changes made to that would not be reflected in the copy (or the database).
    Public Function GetTransaction() As clsGXTransactions
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Does primary key contain foreign key?  Yes - if so, cannot return nothing per contract of object (key contains foreign key).
        If mstrTransactionID = String.Empty Then Return Nothing
        ' An empty key returns Nothing without a lookup. Callers treat Nothing as "no parent"
        ' whether the key is empty or unknown.
        Return prvGXTransactions.GetByKey(mstrTransactionID)
    End Function
    Public Function GetAccount() As clsGXAccounts
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrAccountID = String.Empty Then Return Nothing
        Return prvGXAccounts.GetByKey(mstrAccountID)
    End Function
    Public Function GetContact() As clsGXContacts
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrContactID = String.Empty Then Return Nothing
        Return prvGXContacts.GetByKey(mstrContactID)
    End Function
    Public Function GetDetailRowParent() As clsGXTransactionDetails
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrDetailRowParentID = String.Empty Then Return Nothing
        Return prvGXTransactionDetails.GetByKey(mstrDetailRowParentID)
    End Function
    Public Function GetGSTRemittance() As clsGXTaxRemittances
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrGSTRemittanceID = String.Empty Then Return Nothing
        Return prvGXTaxRemittances.GetByKey(mstrGSTRemittanceID)
    End Function
    Public Function GetPSTRemittance() As clsGXTaxRemittances
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrPSTRemittanceID = String.Empty Then Return Nothing
        Return prvGXTaxRemittances.GetByKey(mstrPSTRemittanceID)
    End Function
    Public Function GetCapitalAsset() As clsGXCapitalAssets
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrCapitalAssetID = String.Empty Then Return Nothing
        Return prvGXCapitalAssets.GetByKey(mstrCapitalAssetID)
    End Function
    Public Function GetAgriStabilityCommodity() As clsGXAgriStabilityCommodities
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrAgriStabilityCommodityID = String.Empty Then Return Nothing
        Return prvGXAgriStabilityCommodities.GetByKey(mstrAgriStabilityCommodityID)
    End Function
    'GenX 10.5.9
    Public Function GetTransactionDetailBeingReversed() As clsGXTransactionDetails
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrTransactionDetailIDBeingReversed = String.Empty Then Return Nothing
        Return prvGXTransactionDetails.GetByKey(mstrTransactionDetailIDBeingReversed)
    End Function
    Public Function GetTransactionBeingPaidOff() As clsGXTransactions
        ' Get related parent object instance (get from cache)
        ' Record level security is implemented here.
        ' Optional foreign key, cannot return nothing per contract of object (parent) - check for nothing first.
        If mstrTransactionIDBeingPaidOff = String.Empty Then Return Nothing
        Return prvGXTransactions.GetByKey(mstrTransactionIDBeingPaidOff)
    End Function
#End Region
#Region "    Methods and Properties"
    Public Function GetListKey() As String
        ' Return a key that can be used in a list,  This could be the primary key
        ' or a concatenation of the primary key if it is multi-part.  If a natural
        ' key then that generally can be used, for phones it could be the phone number
        ' for example.  Since you have the class object you have direct access to the
        ' individual columns but to make it generally usable this function must be 
        ' implemented.
        With Me
            Return (.TransactionDetailID)
        End With
    End Function
    ''' <summary>
    ''' MemberwiseClone is shallow. The copy shares the CapitalAsset and CCASchedule101 objects with
    ''' the original, so changes made through one are seen by the other.
    ''' </summary>
    Public Function Clone() As clsGXTransactionDetails
        ' Return a copy of current object instance
        ' Clone makes a copy of current object via memberwise clone.
        ' Specialized programming may require the addition of more code here but 
        ' not typically.
        Return DirectCast(MemberwiseClone(), clsGXTransactionDetails)
    End Function
#End Region
#Region "    Instantiation"
    ''' <summary>
    ''' Values are stored as given, with no trimming, rounding or Nothing-to-empty conversion. A
    ''' Nothing argument leaves that field Nothing and overwrites the defaults set above. The
    ''' "N"/"U" defaults of the parameterless constructor are not applied here.
    ''' </summary>
    Public Sub New(ByVal strTransactionID As String, ByVal strTransactionDetailType As String, ByVal strAccountID As String, ByVal strContactID As String, ByVal strDescription As String, ByVal decQuantity As Decimal, ByVal strQuantityLabel As String, ByVal decAmount As Decimal, ByVal decScreenAmount As Decimal, ByVal decGSTAmount As Decimal, ByVal decScreenGSTAmount As Decimal, ByVal decPSTAmount As Decimal, ByVal decScreenPSTAmount As Decimal, ByVal strPSTUsed As String, ByVal strScreenPSTUsed As String, ByVal blnScreenPSTChecked As Boolean, ByVal strGSTUsed As String, ByVal strTaxCode As String, ByVal intDetailRowOrder As Integer, ByVal intDetailRowGroup As Integer, ByVal strDetailRowParentID As String, ByVal strDetailRowType As String, ByVal strGSTRemittanceID As String, ByVal strPSTRemittanceID As String, ByVal strColumn As String, ByVal strCapitalAssetID As String, ByVal strInventoryTransactionType As String, ByVal strAgriStabilityCommodityID As String, ByVal strTransactionDetailIDBeingReversed As String, ByVal strTransactionIDBeingPaidOff As String, ByVal strItemClearedOnBankRec As String)
        ' Initialize member variables to class defaults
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
        ' Every new instance starts with the reverse-charge check enabled. A caller must set
        ' IgnoreReverseChargeCheck explicitly to skip it.
        mblnIgnoreReverseChargeCheck = False
        ' Set values passed in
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
        mstrInventoryTransactionType = strInventoryTransactionType     'GenX 8.1.4 
        mstrAgriStabilityCommodityID = strAgriStabilityCommodityID
        mstrTransactionDetailIDBeingReversed = strTransactionDetailIDBeingReversed  'GenX 10.5.9 - Include offsetting Reversed journals.
        mstrTransactionIDBeingPaidOff = strTransactionIDBeingPaidOff
        mstrItemClearedOnBankRec = strItemClearedOnBankRec
    End Sub
    ''' <summary>
    ''' TransactionDetailType, DetailRowType, Column and InventoryTransactionType are not set here
    ''' and stay Nothing until assigned.
    ''' </summary>
    Public Sub New()
        ' Initialize member variables to class defaults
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
        mstrTransactionDetailIDBeingReversed = String.Empty     'GenX 10.5.9
        mstrTransactionIDBeingPaidOff = String.Empty            'GenX 10.7.4
        mblnIgnoreReverseChargeCheck = False                    'GenX 10.7.4  - used in Calcs to avoid reverse charging check in IsValidForInsert

        ' These defaults are values the TaxUse, TaxesColumnTrans and BankRecCleared lists must
        ' accept. Without them, a new row fails those checks unless the caller sets each one.
        mstrPSTUsed = "N"
        mstrScreenPSTUsed = "N"
        mstrGSTUsed = "N"
        mstrTaxCode = "U"
        mstrItemClearedOnBankRec = "N"
    End Sub
#End Region
#Region "    Sub Object Access"
    ''' <summary>
    ''' Held in memory only. Validation in this class checks CapitalAssetID, not this object.
    ''' </summary>
    Public Property CapitalAsset() As clsGXCapitalAssets
        Get
            Return mobjCapitalAsset
        End Get
        Set(ByVal value As clsGXCapitalAssets)
            mobjCapitalAsset = value
        End Set
    End Property
    Dim mobjCapitalAsset As clsGXCapitalAssets
    Public Property CCASchedule101() As clsGXCCASchedule
        Get
            Return mobjCCASchedule101
        End Get
        Set(ByVal value As clsGXCCASchedule)
            mobjCCASchedule101 = value
        End Set
    End Property
    Dim mobjCCASchedule101 As clsGXCCASchedule
    Public ReadOnly Property QuantitySigned() As Decimal
        Get
            ' Positive when the row's Column matches the account's DefaultColumn, negative
            ' otherwise. For example, Quantity 5 on a credit row of a debit-default account gives
            ' -5. AccountID must name an existing account, because GetAccount is used without a
            ' Nothing test.
            If GetAccount.DefaultColumn = Column Then
                Return Quantity
            Else
                Return -Quantity
            End If
        End Get
    End Property
    Public ReadOnly Property AmountSigned() As Decimal
        Get
            ' For example, Amount 100 in Column "C" on an account whose DefaultColumn is "D" gives
            ' -100.
            If GetAccount.DefaultColumn = Column Then
                Return Amount
            Else
                Return -Amount
            End If
        End Get
    End Property
#End Region
#Region "    IsValid"
    Private mblnIgnoreReverseChargeCheck As Boolean
    ''' <summary>
    ''' When True, UserCheck skips the test that rejects paying or adjusting a transaction that has
    ''' itself been reversed. The sync balance test is not affected.
    ''' </summary>
    Public Property IgnoreReverseChargeCheck() As Boolean
        Get
            Return mblnIgnoreReverseChargeCheck
        End Get
        Set(ByVal value As Boolean)
            mblnIgnoreReverseChargeCheck = value
        End Set
    End Property
    ''' <summary>
    ''' Field checks must pass before UserCheck runs. This is what lets UserCheck use the
    ''' transaction and account without testing them for Nothing.
    ''' </summary>
    Public Function IsValidForInsert(Optional ByVal blnIsReverse As Boolean = False _
     , Optional ByVal blnIsSync As Boolean = False) As Boolean
        ' This may be Nothing when TransactionID is empty or unknown. It is only passed on once
        ' IsValidForInsertUpdateGen has confirmed the transaction exists.
        Dim objT As clsGXTransactions = GetTransaction()
        If Not IsValidForInsertUpdateGen() Then
            ' A too-short Description is replaced by error 3879, which carries the row order. For
            ' any error other than 4751, ErrorRow is set so the screen can point at the failing
            ' row.
            Select Case glbError.ErrorCode
                Case 4751
                    If glbError.ErrorField = 796 Then
                        glbError.SetError(3879, 796, DetailRowOrder)
                    End If
                Case Else
                    glbError.ErrorRow = DetailRowOrder
            End Select
            Return False
        End If
        If Not UserCheck(objT, blnIsReverse, blnIsSync) Then
            Return False
        End If

        Return True

    End Function
    Public Function IsValidForUpdate(Optional ByVal blnIsReverse As Boolean = False _
     , Optional ByVal blnIsSync As Boolean = False) As Boolean
        ' Updates are held to exactly the same rules as inserts, including the paid-off checks.
        Return IsValidForInsert(blnIsReverse, blnIsSync)
    End Function
    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Requires IsValidForInsertUpdateGen to have passed, so objT, objA and the static lookups are
    ''' present. Errors here identify the row by DetailRowGroup, while the general journal checks
    ''' use DetailRowOrder.
    ''' </summary>
    Private Function UserCheck(ByVal objT As clsGXTransactions _
     , Optional ByVal blnIsReverse As Boolean = False _
     , Optional ByVal blnIsSync As Boolean = False) As Boolean
        ' Validate and return value indicating whether or not the values are
        ' valid for insert or update.

        ' Check fields for missing or invalid values.

        ' Check Hierarchy
        Dim objA As clsGXAccounts = GetAccount()
        ' The transaction type supplies the allowed header and detail types checked below.
        Dim objTT As clsGXTransactionType = mgrGXStatic.StTransactionType(objT.TransactionType)
        Dim objTDT As clsGXTransactionDetailType = mgrGXStatic.StTransactionDetailType(Me.TransactionDetailType)

        Select Case Me.TransactionDetailType

            Case "J"
                ' General journal rules run before the current earnings check. A journal row on
                ' the AR or AP account therefore reports 172 or 170.
                If Not UserCheckGeneralJournal() Then Return False
        End Select

        ' The current earnings account is rejected on every detail type, not only journals.
        If objA.AccountID = mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID Then
            glbError.SetError(4766, 794, Me.DetailRowGroup)
            Return False
        End If

        ' Special Check for a Charge/Receipt transactions
        Select Case Me.TransactionDetailType
            ' Charge and payment detail types are tied to the mandatory AP account (X, Y) or AR
            ' account (G, H). Any other account fails with 4765.
            Case "X", "Y"
                ' Accounts Payable
                If Me.AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Then
                    glbError.SetError(4765, 794, Me.DetailRowGroup)
                    Return False
                End If
            Case "G", "H"
                ' Accounts Receivable
                If Me.AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then
                    glbError.SetError(4765, 794, Me.DetailRowGroup)
                    Return False
                End If

            Case Else
                ' Do nothing
        End Select

        ' Check Header Row Type Account and Debtor detail row

        If Me.DetailRowType = "H" Then
            ' If GJ or SJ then cannot check type as only created when dollars used (not qty alone) - may be wrong
            If Not objTT.HeaderDetailType = Me.TransactionDetailType Then
                ' A header row must use exactly the transaction type's header detail type.
                glbError.SetError(190, 793, Me.DetailRowGroup, objTDT.Abbrev)
                Return False
            End If
        End If

        If Me.DetailRowType = "M" Then
            ' InStr returns 0 when the detail type code does not appear in ValidDetailTypes. The
            ' test is a substring match on the type codes.
            If InStr(objTT.ValidDetailTypes, Me.TransactionDetailType) = 0 Then
                glbError.SetError(190, 793, Me.DetailRowGroup, objTDT.Abbrev)
                Return False
            End If
        End If

        ' A detail type that needs a contact only produces an error for G, X, H and Y. Other such
        ' types pass with no contact.
        If objTDT.ContactType <> 0 Then
            If ContactID = String.Empty Then
                If TransactionDetailType = "G" Then
                    glbError.SetError(177, 795, Me.DetailRowGroup)
                    Return False
                End If
                If TransactionDetailType = "X" Then
                    glbError.SetError(183, 795, Me.DetailRowGroup)
                    Return False
                End If
                If TransactionDetailType = "H" Then
                    glbError.SetError(126, 795, Me.DetailRowGroup)
                    Return False
                End If
                If TransactionDetailType = "Y" Then
                    glbError.SetError(132, 795, Me.DetailRowGroup)
                    Return False
                End If
            End If
        End If

        If Me.DetailRowType = "M" Then
            ' If Simple Journal it won't have an account type
            ' If year start fiscal year balance journal - when you use retained earnings account
            If objTDT.AccountType <> String.Empty Then
                ' Applies only when the detail type names an account type. An empty AccountType
                ' accepts any account.
                If objA.TypeCode <> objTDT.AccountType Then
                    glbError.SetError(4765, 794, Me.DetailRowGroup, "AccountID")
                    Return False
                End If
            End If
        End If

        ' Check Capital Asset ID if the Transaction Detail is CAPITAL CAddition or CAPITAL Cost.
        If TransactionDetailType = "C" Then
            ' Detail types C and F always need a capital asset. Each reports its own code against
            ' field 817.
            If CapitalAssetID = String.Empty Then
                glbError.SetError(30, 817, DetailRowGroup)
                Return False
            End If
        End If

        If TransactionDetailType = "F" Then
            If CapitalAssetID = String.Empty Then
                glbError.SetError(31, 817, DetailRowGroup)
                Return False
            End If

            ' Both Sale Payment and Simple Receipt have same sign of amount and available for sale error can be reported based on 
            ' any criteria specific to Sale Payment.
            If objT.TransactionIDBeingReversed = String.Empty Then
                ' Sale checks are skipped when the transaction is itself a reversal, so reversing
                ' a sale of a disposed asset is still allowed.
                If Not mgrGXCapitalAssets.IsAvailableForSale(CapitalAssetID, TransactionID) Then
                    glbError.SetError(5257, 817, DetailRowGroup)  '"Capital Asset already disposed of."
                    Return False
                End If
                ' GenX 6.6.4 (8592)  -
                ' Added check that sale is not before(dated) the purchase
                Dim decPurchaseDate As DateTime = mgrGXCapitalAssets.GetPurchaseDate(CapitalAssetID)
                ' An empty purchase date skips the date test. A sale dated the same day as the
                ' purchase passes; only an earlier date fails.
                If decPurchaseDate <> glbConstants.cndtEmptyDate Then
                    If objT.TransactionDate < decPurchaseDate Then
                        glbError.SetError(5550, 817, DetailRowGroup, Format(decPurchaseDate, "d")) '"Capital Asset Sale Date is before the Purchase Date " & {0}
                        Return False
                    End If
                End If
            End If
        End If

        If TransactionDetailType = "H" Or TransactionDetailType = "Y" Then
            ' H and Y rows must name the transaction they pay off. Every other type must leave it
            ' empty, which is checked at the end.
            If TransactionIDBeingPaidOff = String.Empty Then
                glbError.SetError(67, 794, Me.DetailRowGroup)
                Return False
            End If
            '  GenX 10.7.4 - makes sure the amount added to transaction being paid or adjusted is not more than the paid/adjusted amount

            If Not IgnoreReverseChargeCheck And Not blnIsReverse Then  'Ignore Reverse Charge Checking for Disallow User to ADD when AdjustON AR/AP is REVERSED
                ' Paying off a transaction that has been reversed is rejected when entered
                ' interactively. During sync the same condition is only logged against the
                ' transaction's RowID, and validation continues.
                If GetTransactionBeingPaidOff.TransactionIDBeingReversed <> String.Empty Then
                    If Not blnIsSync Then
                        glbError.SetError(2108, 794, Me.DetailRowGroup, "") 'Added Unique messages for AR and AP ADJ records.
                        Return False
                    Else
                        If Me.TransactionDetailType = "H" Then
                            glbErrorLog.AddError(5597, 794, objT.RowID) 'Added Unique messages for AR and AP ADJ records.
                        Else
                            glbErrorLog.AddError(5600, 794, objT.RowID)
                        End If
                    End If
                End If
            End If

            ' Runs only during sync and never fails validation. An overpayment is written to
            ' glbErrorLog and the row is still accepted.
            If blnIsSync Then 'Validation not done during saving procedure since Update can modify pay off values.
                Dim objRPDArray As clsGXChargesAndPayments
                If Me.TransactionDetailType = "H" Then ' GenX 10.7.4
                    objRPDArray = mgrGXChargesAndPayments.GetReceivableByTransactionIDIncludeReversals(TransactionIDBeingPaidOff)
                Else
                    objRPDArray = mgrGXChargesAndPayments.GetPayableByTransactionIDIncludeReversals(TransactionIDBeingPaidOff)
                End If
                Dim decNewAmount As Decimal = 0
                ' The sign comes from the detail type's DefaultColumn, not the account's. In the
                ' default column the amount reduces the balance; in the other column it adds to
                ' it.
                If mgrGXStatic.StTransactionDetailType(Me.TransactionDetailType).DefaultColumn = Me.Column Then
                    decNewAmount = Me.Amount
                Else
                    decNewAmount = -Me.Amount
                End If
                ' For example, Balance 100 and Amount 150 in the default column gives 100 - 150 =
                ' -50, which logs 5598 for H or 5599 for Y.
                If objRPDArray.Balance - decNewAmount < 0 Then
                    If Me.TransactionDetailType = "H" Then
                        glbErrorLog.AddError(5598, 794, objT.RowID) 'Added Unique messages for AR and AP ADJ records.
                    Else
                        glbErrorLog.AddError(5599, 794, objT.RowID)
                    End If
                End If
            End If
        Else
            ' Only H and Y rows may carry TransactionIDBeingPaidOff.
            If TransactionIDBeingPaidOff <> String.Empty Then
                glbError.SetError(5321, 794, Me.DetailRowGroup)
                Return False
            End If
        End If

        ' Passed (successful) validation
        Return True

    End Function
    ''' <summary>
    ''' Rules for general journal rows (type "J"). Errors here identify the row by DetailRowOrder.
    ''' </summary>
    Private Function UserCheckGeneralJournal() As Boolean
        ' Handle Identical Accounts cases for both Simple Journal (SJ)
        ' and Fiscal Year Start Balance Journal (SF) in Prop -> clsGXTransactions.vb
        ' and subd -> clsGXTransactionDetails.vb
        ' GenX 5.9

        Dim objA As clsGXAccounts = GetAccount()
        ' Check ROR asx[2-191]
        Select Case objA.TypeCode
            ' A quantity-only account ("V") needs a non-zero quantity. The amount may be zero.
            Case "V"
                ' Check sign of quantity when account is quantity only type
                ' Quantity may be entered as a negative value and in the database shows with correspondingly
                ' inverted debit credit columns.
                If Me.Quantity = 0 Then
                    ' Quantity only account must have quantity value
                    glbError.SetError(168, 797, Me.DetailRowOrder)
                    Return False
                End If
            Case Else
        End Select
        ' The mandatory AR and AP accounts are reserved for charge and payment rows and cannot be
        ' used in a general journal.
        If objA.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then
            ' Accounts Receivable is reserved
            glbError.SetError(172, 794, Me.DetailRowOrder)
            Return False
        End If
        If objA.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Then
            ' Accounts Payable is reserved
            glbError.SetError(170, 794, Me.DetailRowOrder)
            Return False
        End If
        Return True
    End Function

#End Region
    ''' <summary>
    ''' Stores a signed amount as an unsigned amount plus the opposite column. For example, (-25.00,
    ''' "D") becomes 25.00 in "C", and any column other than "D" becomes "D". Zero and positive
    ''' amounts keep the column given. The fields are written directly, so the rounding in the
    ''' Amount setter does not apply.
    ''' </summary>
    Public Sub SetAmountAndColumn(ByVal decAmount As Decimal, ByVal strColumn As String)
        ' GenX 8.1.0 (4716)
        mdecAmount = decAmount
        mstrColumn = strColumn
        If mdecAmount < 0 Then
            If mstrColumn = "D" Then
                mstrColumn = "C"
            Else
                mstrColumn = "D"
            End If
            mdecAmount = -mdecAmount
        End If

    End Sub
End Class
End Namespace
