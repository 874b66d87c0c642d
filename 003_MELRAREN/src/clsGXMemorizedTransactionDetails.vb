' Holds one detail line that belongs to a parent record found by MemorizedTransactionID, with its
' account, optional contact, description, quantity, amount and GST/PST tax fields, and checks the
' line before it is saved or deleted. Property setters clean input: Nothing becomes an empty
' string, most strings are trimmed and decimals are rounded. The constructors bypass the setters
' and assign fields directly. IsValidForInsertUpdateGen checks fields in a fixed order, records
' the first failure in glbError and returns False, looking up the parent, account and contact with
' GetByKey calls. IsValidForInsert and IsValidForUpdate wrap it, IsValidForDelete checks that the
' row still exists, and further properties that are never validated carry capital asset,
' inventory, payment and precise tax values.
Option Strict On
Option Explicit On

Imports MELRAREN.utlCmn

''' <summary>
''' Implements IComparable so a list of these lines can be sorted by SortOrder through CompareTo.
''' </summary>
Class clsGXMemorizedTransactionDetails
    Implements IComparable

#Region " Member Variables "

    Protected mstrRowID As String = String.Empty
    Protected mstrMemorizedTransactionDetailID As String = String.Empty
    Protected mstrMemorizedTransactionID As String = String.Empty
    Protected mintSortOrder As Integer
    ''' <summary>
    ''' Unlike the string fields above, this field and mstrTaxCode, mstrGSTUsed and mstrPSTUsed
    ''' start as Nothing. The parameterless constructor fills the three tax fields, but
    ''' TransactionDetailType stays Nothing until it is assigned.
    ''' </summary>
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

#End Region

#Region " Constants and Enumerations "

    ''' <summary>
    ''' Field identifiers passed to glbError.SetError so a caller can tell which field failed.
    ''' IsValidForInsert compares glbError.ErrorField against Description. There is one value per
    ''' validated field, numbered contiguously.
    ''' </summary>
    Friend Enum menmFields
        RowID = 427
        MemorizedTransactionDetailID = 428
        MemorizedTransactionID = 429
        SortOrder = 430
        TransactionDetailType = 431
        AccountID = 432
        ContactID = 433
        Description = 434
        Quantity = 435
        Amount = 436
        TaxCode = 437
        GSTUsed = 438
        PSTUsed = 439
        GSTAmount = 440
        PSTAmount = 441
        AddPST = 442
        AmountWithoutPST = 443
    End Enum

    ''' <summary>
    ''' Limits read by IsValidForInsertUpdateGen. The range checks are inclusive, so a SortOrder of
    ''' 1 or 99999 passes and 0 fails.
    ''' </summary>
    Friend Const mcintSortOrderMinValue As Integer = 1
    Friend Const mcintSortOrderMaxValue As Integer = 99999
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D     'Decimal(11, 3)
    Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D      'Decimal(11, 3)
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D        'Decimal(10, 2)
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D         'Decimal(10, 2)
    Friend Const mcdecGSTAmountMinValue As Decimal = -99999999.99D     'Decimal(10, 2)
    Friend Const mcdecGSTAmountMaxValue As Decimal = 99999999.99D      'Decimal(10, 2)
    Friend Const mcdecPSTAmountMinValue As Decimal = -99999999.99D     'Decimal(10, 2)
    Friend Const mcdecPSTAmountMaxValue As Decimal = 99999999.99D      'Decimal(10, 2)
    Friend Const mcdecAmountWithoutPSTMinValue As Decimal = -99999999.99D 'Decimal(10, 2)
    Friend Const mcdecAmountWithoutPSTMaxValue As Decimal = 99999999.99D  'Decimal(10, 2)

#End Region

#Region " Properties "

    ''' <summary>
    ''' Every ID setter turns Nothing into an empty string and trims blanks, so an all-space ID
    ''' becomes empty. Validation and the Get* lookups then treat it as not set.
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
    ''' <summary>
    ''' Stored as given; the 1 to 99999 range is enforced only during validation.
    ''' </summary>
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
    ''' Trimming happens before the length check, so a value of only spaces becomes empty and fails
    ''' the minimum length of 1.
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
    ''' <summary>
    ''' Math.Round uses banker's rounding by default: 2.0005 is stored as 2.000 and 2.0015 as 2.002.
    ''' </summary>
    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            mdecQuantity = Math.Round(Value, 3)
        End Set
    End Property
    ''' <summary>
    ''' Keeps four decimal places even though validation asks for two, so a value such as 10.125
    ''' survives assignment and is then judged by CheckDecimals with 2 places.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)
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
    ''' <summary>
    ''' GSTAmount, PSTAmount and AmountWithoutPST use the same four-place rounding and the same
    ''' two-place CheckDecimals test during validation.
    ''' </summary>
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

#End Region

#Region " Validation "

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure sets glbError with an error code, the
    ''' field identifier and the field name (range errors also pass the min and max as strings)
    ''' before returning False. Later fields are not examined. Several checks read stored data
    ''' through GetByKey or mgrGXStatic.StExists. A caller should read glbError after a False
    ''' result.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        'Check RowID
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.RowID, "RowID")
            Return False
        End If

        'Check MemorizedTransactionDetailID
        If Len(mstrMemorizedTransactionDetailID) <> 0 And Len(mstrMemorizedTransactionDetailID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.MemorizedTransactionDetailID, "MemorizedTransactionDetailID")
            Return False
        End If

        'Check MemorizedTransactionID
        If Len(mstrMemorizedTransactionID) <> 0 And Len(mstrMemorizedTransactionID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.MemorizedTransactionID, "MemorizedTransactionID")
            Return False
        ElseIf mstrMemorizedTransactionID = String.Empty Then
            glbError.SetError(1067296858, menmFields.MemorizedTransactionID, "MemorizedTransactionID")
            Return False
        ElseIf GetMemorizedTransaction() Is Nothing Then
            glbError.SetError(888933933, menmFields.MemorizedTransactionID, "MemorizedTransactionID")
            Return False
        End If

        'Check SortOrder
        If mintSortOrder < mcintSortOrderMinValue Or mintSortOrder > mcintSortOrderMaxValue Then
            glbError.SetError(-272612277, menmFields.SortOrder, "SortOrder", mcintSortOrderMinValue.ToString, mcintSortOrderMaxValue.ToString)
            Return False
        End If

        'Check TransactionDetailType
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionDetailType, mstrTransactionDetailType) Then
            glbError.SetError(-1443298289, menmFields.TransactionDetailType, "TransactionDetailType")
            Return False
        End If

        'Check AccountID
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.AccountID, "AccountID")
            Return False
        ElseIf mstrAccountID = String.Empty Then
            glbError.SetError(1067296858, menmFields.AccountID, "AccountID")
            Return False
        Else
            Dim objAccount As clsGXAccounts = GetAccount()
            If objAccount Is Nothing Then
                glbError.SetError(888933933, menmFields.AccountID, "AccountID")
                Return False
            ElseIf objAccount.IsPostable = False Then
                glbError.SetError(7373719, menmFields.AccountID, "AccountID")
                Return False
            End If
        End If

        'Check ContactID
        If Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.ContactID, "ContactID")
            Return False
        ElseIf mstrContactID <> String.Empty AndAlso GetContact() Is Nothing Then
            glbError.SetError(888933933, menmFields.ContactID, "ContactID")
            Return False
        End If

        'Check Description
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(1183093767, menmFields.Description, "Description")
            Return False
        ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(-474765871, menmFields.Description, "Description")
            Return False
        End If

        'Check Quantity
        If mdecQuantity < mcdecQuantityMinValue Or mdecQuantity > mcdecQuantityMaxValue Then
            glbError.SetError(-272612277, menmFields.Quantity, "Quantity", mcdecQuantityMinValue.ToString, mcdecQuantityMaxValue.ToString)
            Return False
        End If

        'Check Amount
        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
            glbError.SetError(-272612277, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        ElseIf Not CheckDecimals(mdecAmount, 2) Then
            glbError.SetError(112174595, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If

        'Check TaxCode
        If mstrTaxCode <> String.Empty AndAlso Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxesColumnTrans, mstrTaxCode) Then
            glbError.SetError(-1443298289, menmFields.TaxCode, "TaxCode")
            Return False
        End If

        'Check GSTUsed
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrGSTUsed) Then
            glbError.SetError(-1443298289, menmFields.GSTUsed, "GSTUsed")
            Return False
        End If

        'Check PSTUsed
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUsePST, mstrPSTUsed) Then
            glbError.SetError(-1443298289, menmFields.PSTUsed, "PSTUsed")
            Return False
        End If

        'Check GSTAmount
        If mdecGSTAmount < mcdecGSTAmountMinValue Or mdecGSTAmount > mcdecGSTAmountMaxValue Then
            glbError.SetError(-272612277, menmFields.GSTAmount, "GSTAmount", mcdecGSTAmountMinValue.ToString, mcdecGSTAmountMaxValue.ToString)
            Return False
        ElseIf Not CheckDecimals(mdecGSTAmount, 2) Then
            glbError.SetError(112174595, menmFields.GSTAmount, "GSTAmount", mcdecGSTAmountMinValue.ToString, mcdecGSTAmountMaxValue.ToString)
            Return False
        End If

        'Check PSTAmount
        If mdecPSTAmount < mcdecPSTAmountMinValue Or mdecPSTAmount > mcdecPSTAmountMaxValue Then
            glbError.SetError(-272612277, menmFields.PSTAmount, "PSTAmount", mcdecPSTAmountMinValue.ToString, mcdecPSTAmountMaxValue.ToString)
            Return False
        ElseIf Not CheckDecimals(mdecPSTAmount, 2) Then
            glbError.SetError(112174595, menmFields.PSTAmount, "PSTAmount", mcdecPSTAmountMinValue.ToString, mcdecPSTAmountMaxValue.ToString)
            Return False
        End If

        'Check AmountWithoutPST
        If mdecAmountWithoutPST < mcdecAmountWithoutPSTMinValue Or mdecAmountWithoutPST > mcdecAmountWithoutPSTMaxValue Then
            glbError.SetError(-272612277, menmFields.AmountWithoutPST, "AmountWithoutPST", mcdecAmountWithoutPSTMinValue.ToString, mcdecAmountWithoutPSTMaxValue.ToString)
            Return False
        ElseIf Not CheckDecimals(mdecAmountWithoutPST, 2) Then
            glbError.SetError(112174595, menmFields.AmountWithoutPST, "AmountWithoutPST", mcdecAmountWithoutPSTMinValue.ToString, mcdecAmountWithoutPSTMaxValue.ToString)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Only checks that the detail ID still exists in storage. The error is set with a code alone,
    ''' without a field identifier.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If prvGXMemorizedTransactionDetails.Exists(mstrMemorizedTransactionDetailID) = False Then
            glbError.SetError(-1498521962)
            Return False
        End If

        Return True

    End Function

#End Region

#Region " Get Parent and Required Objects "

    ''' <summary>
    ''' Each Get* lookup returns Nothing for an empty ID without reading storage, and otherwise
    ''' returns whatever GetByKey gives. Validation treats Nothing as a missing record.
    ''' </summary>
    Public Function GetMemorizedTransaction() As clsGXMemorizedTransactions
        If mstrMemorizedTransactionID = String.Empty Then Return Nothing
        Return prvGXMemorizedTransactions.GetByKey(mstrMemorizedTransactionID)
    End Function
    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = String.Empty Then Return Nothing
        Return prvGXAccounts.GetByKey(mstrAccountID)
    End Function
    Public Function GetContact() As clsGXContacts
        If mstrContactID = String.Empty Then Return Nothing
        Return prvGXContacts.GetByKey(mstrContactID)
    End Function

#End Region

#Region " IList "

    ''' <summary>
    ''' Lines are keyed in lists by MemorizedTransactionDetailID, not by RowID.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrMemorizedTransactionDetailID
    End Function

#End Region

#Region " Constructors "

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Value fields and strings are independent, but
    ''' CapitalAsset, CCASchedule101, the Payments list and InventoryDetails are shared, so adding a
    ''' payment through a clone also changes the original's list.
    ''' </summary>
    Public Function Clone() As clsGXMemorizedTransactionDetails
        Return CType(MemberwiseClone(), clsGXMemorizedTransactionDetails)
    End Function

    ''' <summary>
    ''' Assigns fields directly rather than through the setters, so strings are not trimmed, Nothing
    ''' is not converted and decimals are not rounded. For example, an amount of 1.23456 is stored
    ''' unchanged. RowID and MemorizedTransactionDetailID stay empty.
    ''' </summary>
    Public Sub New(ByVal strMemorizedTransactionID As String, ByVal intSortOrder As Integer, ByVal strTransactionDetailType As String, ByVal strAccountID As String, ByVal strContactID As String, ByVal strDescription As String, ByVal decQuantity As Decimal, ByVal decAmount As Decimal, ByVal strTaxCode As String, ByVal strGSTUsed As String, ByVal strPSTUsed As String, ByVal decGSTAmount As Decimal, ByVal decPSTAmount As Decimal, ByVal blnAddPST As Boolean, ByVal decAmountWithoutPST As Decimal)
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
    ''' Only the three tax fields get defaults here. The other strings keep their field
    ''' initializers, and TransactionDetailType remains Nothing.
    ''' </summary>
    Public Sub New()
        'parameterless constructor so we can set a default
        mstrTaxCode = "U"
        mstrGSTUsed = "N"
        mstrPSTUsed = "N"
    End Sub

#End Region

    ''' <summary>
    ''' Stored exactly as given, Nothing included. Nothing in this class validates or reads it.
    ''' </summary>
    Private mstrOriginalColumn As String = String.Empty

    Public Property OriginalColumn() As String
        Get
            Return mstrOriginalColumn
        End Get
        Set(ByVal value As String)
            mstrOriginalColumn = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing becomes empty here, but unlike the ID setters above the value is not trimmed.
    ''' CapitalAssetID behaves the same way.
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
    ''' Has no normalisation and starts as Nothing.
    ''' </summary>
    Private mstrInventoryTransactionType As String

    Public Property InventoryTransactionType() As String
        Get
            Return mstrInventoryTransactionType
        End Get
        Set(ByVal value As String)
            mstrInventoryTransactionType = value
        End Set
    End Property


#Region "Capital Assets"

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
    ''' Held separately from CapitalAssetID, so setting one does not update the other.
    ''' GetCapitalAsset looks the asset up by ID instead of returning this object.
    ''' </summary>
    Private mobjCapitalAsset As clsGXCapitalAssets
    Public Property CapitalAsset() As clsGXCapitalAssets
        Get
            Return mobjCapitalAsset
        End Get
        Set(ByVal value As clsGXCapitalAssets)
            mobjCapitalAsset = value
        End Set
    End Property

    Private mobjCCASchedule101 As clsGXCCASchedule
    Public Property CCASchedule101() As clsGXCCASchedule
        Get
            Return Me.mobjCCASchedule101
        End Get
        Set(ByVal value As clsGXCCASchedule)
            Me.mobjCCASchedule101 = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until a list is assigned.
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

    ''' <summary>
    ''' Computed on every read by passing the current Payments list to
    ''' mgrGXChargesAndPayments.HasNewPayments.
    ''' </summary>
    Public ReadOnly Property HasNewPayments As Boolean
        Get
            Return mgrGXChargesAndPayments.HasNewPayments(Me.Payments)
        End Get
    End Property

#End Region

    Private mobjInventoryDetails As clsGXInventoryDetails
    Public Property InventoryDetails() As clsGXInventoryDetails
        Get
            Return mobjInventoryDetails
        End Get
        Set(ByVal value As clsGXInventoryDetails)
            mobjInventoryDetails = value
        End Set
    End Property

    ''' <summary>
    ''' A separate value that is not derived from Quantity or Amount and not rounded. TotalGSTPST
    ''' adds to it.
    ''' </summary>
    Private mdecTotal As Decimal
    Public Property Total() As Decimal
        Get
            Return mdecTotal
        End Get
        Set(ByVal value As Decimal)
            mdecTotal = value
        End Set
    End Property

    ''' <summary>
    ''' Zero means not set, so the rounded GSTAmount is returned instead. With GSTAmount at 5.25 and
    ''' nothing set the result is 5.25, and after setting 5.2468 it is 5.2468. A precise value of
    ''' exactly 0 cannot be told apart from not set.
    ''' </summary>
    Private mdecGSTPrecise As Decimal
    Public Property GSTPrecise() As Decimal
        Get
            If mdecGSTPrecise <> 0 Then
                Return mdecGSTPrecise
            Else
                Return mdecGSTAmount
            End If
        End Get
        Set(ByVal Value As Decimal)
            mdecGSTPrecise = Value
        End Set
    End Property

    ''' <summary>
    ''' Same zero-means-unset fallback as GSTPrecise, using PSTAmount.
    ''' </summary>
    Private mdecPSTPrecise As Decimal
    Public Property PSTPrecise() As Decimal
        Get
            If mdecPSTPrecise <> 0 Then
                Return mdecPSTPrecise
            Else
                Return mdecPSTAmount
            End If
        End Get
        Set(ByVal Value As Decimal)
            mdecPSTPrecise = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the AmountWithoutPST fields, not by mdecTotal. With AmountWithoutPST at 100.00 and
    ''' the precise value 0 the result is 100.00, a precise value of 99.9967 returns 99.9967, and
    ''' when both are 0 it returns 0.
    ''' </summary>
    Private mdecAmountWithoutPSTPrecise As Decimal
    Public Property TotalPrecise() As Decimal
        Get
            If mdecAmountWithoutPST <> 0 And mdecAmountWithoutPSTPrecise = 0 Then
                Return mdecAmountWithoutPST
            Else
                Return mdecAmountWithoutPSTPrecise
            End If
        End Get
        Set(ByVal Value As Decimal)
            mdecAmountWithoutPSTPrecise = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the rounded GSTAmount and PSTAmount, not the Precise values. For example, a Total of
    ''' 100 with GST 5 and PST 7 gives 112.
    ''' </summary>
    Public ReadOnly Property TotalGSTPST() As Decimal
        Get
            Return (Total + GSTAmount + PSTAmount)
        End Get
    End Property

    ''' <summary>
    ''' Same empty-ID rule as the other Get* lookups. CapitalAssetID is not checked during
    ''' validation.
    ''' </summary>
    Public Function GetCapitalAsset() As clsGXCapitalAssets
        If mstrCapitalAssetID = String.Empty Then Return Nothing
        Return prvGXCapitalAssets.GetByKey(mstrCapitalAssetID)
    End Function

    ''' <summary>
    ''' Runs the shared checks. When the failure is the too-short code on Description, it replaces
    ''' the error with another code and passes SortOrder, which identifies the line. Every other
    ''' error is left as set, and False is returned either way.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If IsValidForInsertUpdateGen() = False Then
            Select Case glbError.ErrorCode
                Case -474765871
                    Select Case glbError.ErrorField
                        Case menmFields.Description
                            glbError.SetError(-87258469, glbError.ErrorField, mintSortOrder)
                    End Select
            End Select
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Updates follow exactly the same rules as inserts.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        Return Me.IsValidForInsert()
    End Function

    Public Function IsValidForDelete() As Boolean

        If IsValidForDeleteGen() = False Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Orders lines by SortOrder in ascending order. Nothing or an object of another type throws
    ''' ArgumentException. Equal sort orders return 0, and List.Sort does not keep ties in their
    ''' original order.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim i As clsGXMemorizedTransactionDetails = TryCast(obj, clsGXMemorizedTransactionDetails)
        If i Is Nothing Then Throw New ArgumentException("Object is not clsGXMemorizedTransactionDetails")

        Return Me.SortOrder.CompareTo(i.SortOrder)

    End Function

End Class
