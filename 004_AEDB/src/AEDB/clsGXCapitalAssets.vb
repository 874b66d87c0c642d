' Holds a capital asset record and checks it before it is inserted, updated or deleted. The
' property setters trim strings and turn Nothing into an empty string, round money fields to four
' places and the two percentage fields to two, while the field-taking constructor stores its
' arguments unchanged. Inserts and updates first run IsValidForInsertUpdateGen, which performs
' field-by-field range and reference checks and stops at the first failure with a
' glbError.SetError call. They then run IsValidForInsertUpdate, which ties BusinessPercent to
' PersonalDrawingAccountID. Deletes are refused while transaction details or fair market value
' rows still name the asset's CapitalAssetID, and instances sort by Description.
Namespace AEDB
Friend Class clsGXCapitalAssets
    Implements IComparable

    'GENERATED PROPERTY                     DO NOT ADD PROPERTY CODE HERE
    '****************************************************************************************************************
    Friend Enum menmFields

        RowID = 166 'note these values must match values in tblFieldDescriptions
        CapitalAssetID = 167
        CCAScheduleID = 168
        Description = 169
        SerialNumber = 170
        PurchaseDate = 171
        OriginalCost = 172
        AdjustedCost = 173
        GSTPaid = 174
        ScreenPSTAmount = 175
        PSTPaid = 176
        AssetLife = 177
        SalvageValue = 178
        ManagementDepreciationRate = 179
        NetBookValue = 180
        BusinessPercent = 181
        PersonalDrawingAccountID = 182
        Tag = 183

    End Enum

    Protected mstrRowID As String = String.Empty
    Protected mstrCapitalAssetID As String = String.Empty
    Protected mstrCCAScheduleID As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mstrSerialNumber As String = String.Empty
    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, which lies before the purchase date bound. A date that
    ''' is never set therefore fails with DatagenNew.DateTooLow.
    ''' </summary>
    Protected mdtmPurchaseDate As Date = Nothing
    Protected mdecOriginalCost As Decimal
    Protected mdecAdjustedCost As Decimal
    Protected mdecGSTPaid As Decimal
    Protected mdecScreenPSTAmount As Decimal
    Protected mdecPSTPaid As Decimal
    Protected mintAssetLife As Integer
    Protected mdecSalvageValue As Decimal
    ''' <summary>
    ''' This field and mdecBusinessPercent are rounded to two places by their setters, unlike the
    ''' four-place money fields, and both are limited to 0 through 100.
    ''' </summary>
    Protected mdecManagementDepreciationRate As Decimal
    Protected mdecNetBookValue As Decimal
    Protected mdecBusinessPercent As Decimal
    Protected mstrPersonalDrawingAccountID As String = String.Empty
    Protected mstrTag As String = String.Empty

    ''' <summary>
    ''' The length limits apply to the trimmed string held in the field, because every string setter
    ''' trims before storing.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintSerialNumberMinLength As Integer = 0
    Friend Const mcintSerialNumberMaxLength As Integer = 30
    Friend Const mcintAssetLifeMinValue As Integer = 0
    Friend Const mcintAssetLifeMaxValue As Integer = 99
    Friend Const mcintTagMinLength As Integer = 0
    Friend Const mcintTagMaxLength As Integer = 100
    Friend Const mcdecOriginalCostMinValue As Decimal = 0D
    Friend Const mcdecOriginalCostMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAdjustedCostMinValue As Decimal = 0D
    Friend Const mcdecAdjustedCostMaxValue As Decimal = 99999999.99D
    Friend Const mcdecGSTPaidMinValue As Decimal = 0D
    Friend Const mcdecGSTPaidMaxValue As Decimal = 99999999.99D
    Friend Const mcdecScreenPSTAmountMinValue As Decimal = 0D
    Friend Const mcdecScreenPSTAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPSTPaidMinValue As Decimal = 0D
    Friend Const mcdecPSTPaidMaxValue As Decimal = 99999999.99D
    Friend Const mcdecSalvageValueMinValue As Decimal = 0D
    Friend Const mcdecSalvageValueMaxValue As Decimal = 99999999.99D
    Friend Const mcdecManagementDepreciationRateMinValue As Decimal = 0D
    ''' <summary>
    ''' Both percentage caps are tested after two-place rounding, so 99.995 is stored as 100.00
    ''' under Math.Round's to-even rule and passes the cap of 100.
    ''' </summary>
    Friend Const mcdecManagementDepreciationRateMaxValue As Decimal = 100D
    Friend Const mcdecNetBookValueMinValue As Decimal = 0D
    Friend Const mcdecNetBookValueMaxValue As Decimal = 99999999.99D
    Friend Const mcdecBusinessPercentMinValue As Decimal = 0D
    Friend Const mcdecBusinessPercentMaxValue As Decimal = 100D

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

    Public Property CapitalAssetID() As String
        Get
            Return mstrCapitalAssetID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCapitalAssetID = String.Empty
            Else
                mstrCapitalAssetID = Value.Trim
            End If
        End Set
    End Property

    Public Property CCAScheduleID() As String
        Get
            Return mstrCCAScheduleID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCCAScheduleID = String.Empty
            Else
                mstrCCAScheduleID = Value.Trim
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
                ' A value made only of spaces trims to empty, and an empty Description then fails
                ' the minimum length of one.
                mstrDescription = Value.Trim
            End If
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mstrSerialNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrSerialNumber = String.Empty
            Else
                mstrSerialNumber = Value.Trim
            End If
        End Set
    End Property

    Public Property PurchaseDate() As Date
        Get
            Return mdtmPurchaseDate
        End Get
        Set(ByVal Value As Date)
            ' The date is stored with any time of day it carries. Only the lower bound in
            ' IsValidForInsertUpdateGen is applied to it.
            mdtmPurchaseDate = Value
        End Set
    End Property

    Public Property OriginalCost() As Decimal
        Get
            Return mdecOriginalCost
        End Get
        Set(ByVal Value As Decimal)
            ' Like the other money setters, this rounds to four places with Math.Round's to-even
            ' rule, so 10.00005 is stored as 10.0000 and 10.00015 as 10.0002.
            mdecOriginalCost = Math.Round(Value, 4)
        End Set
    End Property

    Public Property AdjustedCost() As Decimal
        Get
            Return mdecAdjustedCost
        End Get
        Set(ByVal Value As Decimal)
            mdecAdjustedCost = Math.Round(Value, 4)
        End Set
    End Property

    Public Property GSTPaid() As Decimal
        Get
            Return mdecGSTPaid
        End Get
        Set(ByVal Value As Decimal)
            mdecGSTPaid = Math.Round(Value, 4)
        End Set
    End Property

    Public Property ScreenPSTAmount() As Decimal
        Get
            Return mdecScreenPSTAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecScreenPSTAmount = Math.Round(Value, 4)
        End Set
    End Property

    Public Property PSTPaid() As Decimal
        Get
            Return mdecPSTPaid
        End Get
        Set(ByVal Value As Decimal)
            mdecPSTPaid = Math.Round(Value, 4)
        End Set
    End Property

    Public Property AssetLife() As Integer
        Get
            Return mintAssetLife
        End Get
        Set(ByVal Value As Integer)
            mintAssetLife = Value
        End Set
    End Property

    Public Property SalvageValue() As Decimal
        Get
            Return mdecSalvageValue
        End Get
        Set(ByVal Value As Decimal)
            mdecSalvageValue = Math.Round(Value, 4)
        End Set
    End Property

    Public Property ManagementDepreciationRate() As Decimal
        Get
            Return mdecManagementDepreciationRate
        End Get
        Set(ByVal Value As Decimal)
            ' This rounds to two places, not four, so 12.345 becomes 12.34 here, while an
            ' OriginalCost of 12.345 is kept unchanged.
            mdecManagementDepreciationRate = Math.Round(Value, 2)
        End Set
    End Property

    Public Property NetBookValue() As Decimal
        Get
            Return mdecNetBookValue
        End Get
        Set(ByVal Value As Decimal)
            mdecNetBookValue = Math.Round(Value, 4)
        End Set
    End Property

    Public Property BusinessPercent() As Decimal
        Get
            Return mdecBusinessPercent
        End Get
        Set(ByVal Value As Decimal)
            mdecBusinessPercent = Math.Round(Value, 2)
        End Set
    End Property

    Public Property PersonalDrawingAccountID() As String
        Get
            Return mstrPersonalDrawingAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPersonalDrawingAccountID = String.Empty
            Else
                mstrPersonalDrawingAccountID = Value.Trim
            End If
        End Set
    End Property

    Public Property Tag() As String
        Get
            Return mstrTag
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTag = String.Empty
            Else
                mstrTag = Value.Trim
            End If
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        'validate rowid
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        'validate capitalassetid
        If (Len(mstrCapitalAssetID) <> 0) And (Len(mstrCapitalAssetID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CapitalAssetID, "CapitalAssetID", "", "")
            Return False
        End If

        'validate ccascheduleid
        If (Len(mstrCCAScheduleID) <> 0) And (Len(mstrCCAScheduleID) <> 36) Then
            ' The length test runs first, so only an empty or 36-character ID reaches the empty
            ' test and the lookup. An empty schedule ID gets DatagenNew.ForeignKeyRequired, not the not-found DatagenNew.ForeignRecordMissing.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CCAScheduleID, "CCAScheduleID", "", "")
            Return False
        ElseIf mstrCCAScheduleID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.CCAScheduleID, "CCAScheduleID", "", "")
            Return False
        ElseIf GetCCASchedule() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CCAScheduleID, "CCAScheduleID", "", "")
            Return False
        End If

        'validate description
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return False
        ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        'validate serialnumber
        If Len(mstrSerialNumber) > mcintSerialNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.SerialNumber, "SerialNumber", "", "")
            Return False
        ElseIf Len(mstrSerialNumber) < mcintSerialNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.SerialNumber, "SerialNumber", "", "")
            Return False
        End If

        'validate purchasedate
        If mdtmPurchaseDate < #1/1/1900# Then
            glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.PurchaseDate, "PurchaseDate", "", "")
            Return False
        End If

        'validate originalcost
        If (mdecOriginalCost < mcdecOriginalCostMinValue) Or (mdecOriginalCost > mcdecOriginalCostMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.OriginalCost, "OriginalCost", mcdecOriginalCostMinValue.ToString, mcdecOriginalCostMaxValue.ToString)
            Return False
        End If

        'validate adjustedcost
        If (mdecAdjustedCost < mcdecAdjustedCostMinValue) Or (mdecAdjustedCost > mcdecAdjustedCostMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.AdjustedCost, "AdjustedCost", mcdecAdjustedCostMinValue.ToString, mcdecAdjustedCostMaxValue.ToString)
            Return False
        End If

        'validate gstpaid
        If (mdecGSTPaid < mcdecGSTPaidMinValue) Or (mdecGSTPaid > mcdecGSTPaidMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.GSTPaid, "GSTPaid", mcdecGSTPaidMinValue.ToString, mcdecGSTPaidMaxValue.ToString)
            Return False
        End If

        'validate screenpst
        If (mdecScreenPSTAmount < mcdecScreenPSTAmountMinValue) Or (mdecScreenPSTAmount > mcdecScreenPSTAmountMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.ScreenPSTAmount, "ScreenPSTAmount", mcdecScreenPSTAmountMinValue.ToString, mcdecScreenPSTAmountMaxValue.ToString)
            Return False
        End If

        'validate pstpaid
        If (mdecPSTPaid < mcdecPSTPaidMinValue) Or (mdecPSTPaid > mcdecPSTPaidMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.PSTPaid, "PSTPaid", mcdecPSTPaidMinValue.ToString, mcdecPSTPaidMaxValue.ToString)
            Return False
        End If

        'validate assetlife
        If (mintAssetLife < mcintAssetLifeMinValue) Or (mintAssetLife > mcintAssetLifeMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.AssetLife, "AssetLife", mcintAssetLifeMinValue.ToString, mcintAssetLifeMaxValue.ToString)
            Return False
        End If

        'validate salvagevalue
        If (mdecSalvageValue < mcdecSalvageValueMinValue) Or (mdecSalvageValue > mcdecSalvageValueMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.SalvageValue, "SalvageValue", mcdecSalvageValueMinValue.ToString, mcdecSalvageValueMaxValue.ToString)
            Return False
        End If

        'validate managementdeprrate
        If (mdecManagementDepreciationRate < mcdecManagementDepreciationRateMinValue) Or (mdecManagementDepreciationRate > mcdecManagementDepreciationRateMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.ManagementDepreciationRate, "ManagementDepreciationRate", mcdecManagementDepreciationRateMinValue.ToString, mcdecManagementDepreciationRateMaxValue.ToString)
            Return False
        End If

        'validate netbookvalue
        If (mdecNetBookValue < mcdecNetBookValueMinValue) Or (mdecNetBookValue > mcdecNetBookValueMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.NetBookValue, "NetBookValue", mcdecNetBookValueMinValue.ToString, mcdecNetBookValueMaxValue.ToString)
            Return False
        End If

        'validate businesspercent
        If (mdecBusinessPercent < mcdecBusinessPercentMinValue) Or (mdecBusinessPercent > mcdecBusinessPercentMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.BusinessPercent, "BusinessPercent", mcdecBusinessPercentMinValue.ToString, mcdecBusinessPercentMaxValue.ToString)
            Return False
        End If

        'validate personaldrawingaccount
        If (Len(mstrPersonalDrawingAccountID) <> 0) And (Len(mstrPersonalDrawingAccountID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
            Return False
        ElseIf mstrPersonalDrawingAccountID <> String.Empty Then
            Dim l_GXAccount As clsGXAccounts = GetPersonalDrawingAccount()
            If l_GXAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
                Return False
            ElseIf (InStr("D", l_GXAccount.TypeCode) = 0) Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
                Return False
            ElseIf l_GXAccount.IsPostable = False Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
                Return False
            End If
        End If

        'validate tag
        If Len(mstrTag) > mcintTagMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Tag, "Tag", "", "")
            Return False
        ElseIf Len(mstrTag) < mcintTagMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Tag, "Tag", "", "")
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence is checked first, so a missing asset reports DatagenNew.RecordToDeleteDoesNotExist rather than a reference
        ' count.
        If prvGXCapitalAssets.Exists(mstrCapitalAssetID) = False Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        ' Each reference count blocks the delete on its own and passes the referencing table's
        ' description as the message argument. Transaction details are checked before fair market
        ' values, so an asset used by both reports transaction details.
        If prvGXTransactionDetails.CountByCapitalAssetID(mstrCapitalAssetID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CapitalAssetID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If

        ' Fair market value rows refer to an asset by CapitalAssetID, and their own validation
        ' requires that asset to exist. Deleting the asset first would leave those rows failing
        ' that check.
        If prvGXCapitalAssetFairMarketValues.CountByCapitalAssetID(mstrCapitalAssetID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CapitalAssetID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CapitalAssetFairMarketValues), "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetCCASchedule() As AEDB.clsGXCCASchedule

        ' An empty schedule ID returns Nothing without a lookup. IsValidForInsertUpdateGen has
        ' already reported that case as a required key before it calls this method.
        If mstrCCAScheduleID = String.Empty Then
            Return Nothing
        End If

        Return prvGXCCASchedule.GetByKey(mstrCCAScheduleID)

    End Function

    Public Function GetPersonalDrawingAccount() As AEDB.clsGXAccounts

        ' This returns Nothing for an empty ID without a lookup, and otherwise the result of
        ' prvGXAccounts.GetByKey. The validation above treats a Nothing result as a missing
        ' account.
        If mstrPersonalDrawingAccountID = String.Empty Then
            Return Nothing
        End If

        Return prvGXAccounts.GetByKey(mstrPersonalDrawingAccountID)

    End Function

    Public Function GetListKey() As String

        'GENERATED PROPERTYLIST KEY    DO NOT MODIFY LIST KEY
        '****************************************************************************************************************
        Return mstrCapitalAssetID

    End Function

    Public Function Clone() As AEDB.clsGXCapitalAssets

        ' Every field is a string, Integer, Decimal or Date, so the memberwise copy shares no
        ' state that a property setter could change.
        Return DirectCast(Me.MemberwiseClone, AEDB.clsGXCapitalAssets)

    End Function

    ''' <summary>
    ''' RowID and CapitalAssetID are not parameters, so both stay empty. The other arguments go
    ''' straight to the fields without trimming, Nothing-to-empty conversion or rounding, so a cost
    ''' of 1.23456 keeps all five decimal places.
    ''' </summary>
    Public Sub New( _
       ByVal strCCAScheduleID As String, _
       ByVal strDescription As String, _
       ByVal strSerialNumber As String, _
       ByVal dtmPurchaseDate As Date, _
       ByVal decOriginalCost As Decimal, _
       ByVal decAdjustedCost As Decimal, _
       ByVal decGSTPaid As Decimal, _
       ByVal decScreenPSTAmount As Decimal, _
       ByVal decPSTPaid As Decimal, _
       ByVal intAssetLife As Integer, _
       ByVal decSalvageValue As Decimal, _
       ByVal decManagementDepreciationRate As Decimal, _
       ByVal decNetBookValue As Decimal, _
       ByVal decBusinessPercent As Decimal, _
       ByVal strPersonalDrawingAccountID As String, _
       ByVal strTag As String)

        'generated sub new for trasferring to class

        mstrCCAScheduleID = strCCAScheduleID
        mstrDescription = strDescription
        mstrSerialNumber = strSerialNumber
        mdtmPurchaseDate = dtmPurchaseDate
        mdecOriginalCost = decOriginalCost
        mdecAdjustedCost = decAdjustedCost
        mdecGSTPaid = decGSTPaid
        mdecScreenPSTAmount = decScreenPSTAmount
        mdecPSTPaid = decPSTPaid
        mintAssetLife = intAssetLife
        mdecSalvageValue = decSalvageValue
        mdecManagementDepreciationRate = decManagementDepreciationRate
        mdecNetBookValue = decNetBookValue
        mdecBusinessPercent = decBusinessPercent
        mstrPersonalDrawingAccountID = strPersonalDrawingAccountID
        mstrTag = strTag

    End Sub

    Public Sub New()

        'generated sub new for creating empty clas

    End Sub

    ''' <summary>
    ''' Both IsValidForInsert and IsValidForUpdate call this after the generated checks, so
    ''' BusinessPercent has already been held to 0 through 100 on that path. For example, 60 with no
    ''' drawing account fails, 60 with an account passes, and 100 passes with or without one.
    ''' </summary>
    Public Function IsValidForInsertUpdate() As Boolean
        ' The drawing-account test runs before the zero test. So a BusinessPercent of 0 with no
        ' account reports CapitalAssets.ErCaBusPercentPersDraw, and CapitalAssets.ErCaBusPercent is reached only when an account is set. The check
        ' uses the stored two-place value.
        If Me.mdecBusinessPercent < 100 AndAlso Len(Me.mstrPersonalDrawingAccountID) = 0 Then

            glbError.SetError(utlMsgBase.CapitalAssets.ErCaBusPercentPersDraw, menmFields.BusinessPercent, "", "", "") ' When BusinessPercent is less than 100%, you MUST include a Personal Drawing Account.

            Return False

        ElseIf Me.mdecBusinessPercent = 0 Then

            glbError.SetError(utlMsgBase.CapitalAssets.ErCaBusPercent, menmFields.BusinessPercent, "", "", "")  'BusinessPercent cannot be 0.  Change this to 100

            Return False

        End If

        Return True

    End Function

    Public Function IsValidForInsert() As Boolean

        ' The generated checks run first and stop at their first failure, so a business-rule error
        ' is reported only for a record whose fields are all in range.
        If IsValidForInsertUpdateGen() = False Then Return False
        If IsValidForInsertUpdate() = False Then Return False
        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If IsValidForInsertUpdateGen() = False Then Return False
        If Not IsValidForInsertUpdate() Then Return False
        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        ' Deletes run only the generated existence and reference checks; the BusinessPercent rule
        ' does not apply to them.
        If IsValidForDeleteGen() = False Then Return False

        Return True

    End Function

    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        'this object is discrete and unique based on property description hence it is sorted by property description
        Dim l_clsGXCapitalAssetToCompare As clsGXCapitalAssets = TryCast(obj, clsGXCapitalAssets)
        ' Any argument that is Nothing or not a clsGXCapitalAssets throws ArgumentException
        ' instead of being ordered.
        If l_clsGXCapitalAssetToCompare Is Nothing Then Throw New ArgumentException("Object is not clsGXCapitalAssets")
        ' String.CompareTo uses the current culture's ordering, and two assets with equal
        ' descriptions compare as 0.
        Return Me.Description.CompareTo(l_clsGXCapitalAssetToCompare.Description)

    End Function

End Class
End Namespace
