' Holds one capital asset record in typed fields and decides whether it may be inserted, updated
' or deleted. The property setters turn Nothing strings into empty strings, trim them, and round
' decimals. IsValidForInsert and IsValidForUpdate run the business checks in
' IsValidForInsertUpdate first and the field checks in IsValidForInsertUpdateGen second. The first
' failing check records an error code, a menmFields value and argument strings through
' glbError.SetError, then returns False. The CCA schedule and the personal drawing account are
' fetched by ID through provider objects, deletion is refused while other tables still refer to
' the asset, and instances sort by Description.
Imports MELRAREN.utlCmn

Friend Class clsGXCapitalAssets
    Implements IComparable

    ''' <summary>
    ''' Backing fields for the properties below. The constructors write them directly, so values
    ''' passed to a constructor skip the trimming and rounding done by the setters.
    ''' </summary>
    Protected mstrRowID As String
    Protected mstrCapitalAssetID As String
    Protected mstrCCAScheduleID As String
    Protected mstrDescription As String
    Protected mstrSerialNumber As String
    Protected mdtmPurchaseDate As Date
    Protected mdecOriginalCost As Decimal
    Protected mdecAdjustedCost As Decimal
    Protected mdecGSTPaid As Decimal
    Protected mdecScreenPSTAmount As Decimal
    Protected mdecPSTPaid As Decimal
    Protected mintAssetLife As Integer
    Protected mdecSalvageValue As Decimal
    Protected mdecManagementDepreciationRate As Decimal
    Protected mdecNetBookValue As Decimal
    Protected mdecBusinessPercent As Decimal
    Protected mstrPersonalDrawingAccountID As String
    Protected mstrTag As String
    Protected mstrNotes As String
    Protected mblnUseAcceleratedInvestmentIncentive As Boolean
    Protected mblnUseDesignatedImmediateExpensingProperties As Boolean

    ''' <summary>
    ''' Length and range bounds read by IsValidForInsertUpdateGen. They are declared Friend so other
    ''' code in the assembly can apply the same limits.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintSerialNumberMinLength As Integer = 0
    Friend Const mcintSerialNumberMaxLength As Integer = 30
    Friend Const mcintAssetLifeMinValue As Integer = 0
    Friend Const mcintAssetLifeMaxValue As Integer = 99
    Friend Const mcintTagMinLength As Integer = 0
    Friend Const mcintTagMaxLength As Integer = 100

    ''' <summary>
    ''' Identifies the offending field when passed to glbError.SetError. Values after CapitalAssetID
    ''' count up by one, so CCAScheduleID is 169, BusinessPercent is 182 and
    ''' UseDesignatedImmediateExpensingProperties is 187.
    ''' </summary>
    Friend Enum menmFields
        RowID = 167
        CapitalAssetID = 168
        CCAScheduleID
        Description
        SerialNumber
        PurchaseDate
        OriginalCost
        AdjustedCost
        GSTPaid
        ScreenPSTAmount
        PSTPaid
        AssetLife
        SalvageValue
        ManagementDepreciationRate
        NetBookValue
        BusinessPercent
        PersonalDrawingAccountID
        Tag
        Notes
        UseAcceleratedInvestmentIncentive
        UseDesignatedImmediateExpensingProperties
    End Enum

#Region " Properties "
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(strNewValue As String)
            ' Turning Nothing into an empty string lets validation compare against String.Empty
            ' and take Len without a null check. Every string property below follows the same
            ' Nothing-then-Trim rule.
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrRowID = strNewValue.Trim
        End Set
    End Property

    Public Property CapitalAssetID() As String
        Get
            Return mstrCapitalAssetID
        End Get
        Set(strNewValue As String)
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrCapitalAssetID = strNewValue.Trim
        End Set
    End Property

    Public Property CCAScheduleID() As String
        Get
            Return mstrCCAScheduleID
        End Get
        Set(strNewValue As String)
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrCCAScheduleID = strNewValue.Trim
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(strNewValue As String)
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrDescription = strNewValue.Trim
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mstrSerialNumber
        End Get
        Set(strNewValue As String)
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrSerialNumber = strNewValue.Trim
        End Set
    End Property

    Public Property PurchaseDate() As Date
        Get
            Return mdtmPurchaseDate
        End Get
        Set(dtmNewValue As Date)
            ' Stored as given. The lower bound is enforced only by IsValidForInsertUpdateGen.
            mdtmPurchaseDate = dtmNewValue
        End Set
    End Property

    Public Property OriginalCost() As Decimal
        Get
            Return mdecOriginalCost
        End Get
        Set(decNewValue As Decimal)
            ' Math.Round without a mode rounds midpoints to even and keeps four places here, so
            ' 10.12345 becomes 10.1234. Validation later checks the value against two places.
            mdecOriginalCost = Math.Round(decNewValue, 4)
        End Set
    End Property

    Public Property AdjustedCost() As Decimal
        Get
            Return mdecAdjustedCost
        End Get
        Set(decNewValue As Decimal)
            mdecAdjustedCost = Math.Round(decNewValue, 4)
        End Set
    End Property

    Public Property GSTPaid() As Decimal
        Get
            Return mdecGSTPaid
        End Get
        Set(decNewValue As Decimal)
            mdecGSTPaid = Math.Round(decNewValue, 4)
        End Set
    End Property

    Public Property ScreenPSTAmount() As Decimal
        Get
            Return mdecScreenPSTAmount
        End Get
        Set(decNewValue As Decimal)
            mdecScreenPSTAmount = Math.Round(decNewValue, 4)
        End Set
    End Property

    Public Property PSTPaid() As Decimal
        Get
            Return mdecPSTPaid
        End Get
        Set(decNewValue As Decimal)
            mdecPSTPaid = Math.Round(decNewValue, 4)
        End Set
    End Property

    Public Property AssetLife() As Integer
        Get
            Return mintAssetLife
        End Get
        Set(intNewValue As Integer)
            ' Not clamped here. Values outside 0 to 99 are accepted by the setter and rejected
            ' only at validation.
            mintAssetLife = intNewValue
        End Set
    End Property

    Public Property SalvageValue() As Decimal
        Get
            Return mdecSalvageValue
        End Get
        Set(decNewValue As Decimal)
            mdecSalvageValue = Math.Round(decNewValue, 4)
        End Set
    End Property

    Public Property ManagementDepreciationRate() As Decimal
        Get
            Return mdecManagementDepreciationRate
        End Get
        Set(decNewValue As Decimal)
            ' Rounds to two places rather than four, so 12.345 becomes 12.34 (midpoint to even)
            ' and 12.355 becomes 12.36. Because of this, validation applies no separate decimals
            ' check to the rate.
            mdecManagementDepreciationRate = Math.Round(decNewValue, 2)
        End Set
    End Property

    Public Property NetBookValue() As Decimal
        Get
            Return mdecNetBookValue
        End Get
        Set(decNewValue As Decimal)
            mdecNetBookValue = Math.Round(decNewValue, 4)
        End Set
    End Property

    Public Property BusinessPercent() As Decimal
        Get
            Return mdecBusinessPercent
        End Get
        Set(decNewValue As Decimal)
            ' Same two-place rounding as the depreciation rate. IsValidForInsertUpdate compares
            ' the rounded value against 100 and 0.
            mdecBusinessPercent = Math.Round(decNewValue, 2)
        End Set
    End Property

    Public Property PersonalDrawingAccountID() As String
        Get
            Return mstrPersonalDrawingAccountID
        End Get
        Set(strNewValue As String)
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrPersonalDrawingAccountID = strNewValue.Trim
        End Set
    End Property

    Public Property Tag() As String
        Get
            Return mstrTag
        End Get
        Set(strNewValue As String)
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrTag = strNewValue.Trim
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstrNotes
        End Get
        Set(strNewValue As String)
            If strNewValue Is Nothing Then strNewValue = String.Empty
            mstrNotes = strNewValue.Trim
        End Set
    End Property

    Public Property UseAcceleratedInvestmentIncentive() As Boolean
        Get
            Return mblnUseAcceleratedInvestmentIncentive
        End Get
        Set(blnNewValue As Boolean)
            ' The flag is stored as given, and neither validation method reads it.
            mblnUseAcceleratedInvestmentIncentive = blnNewValue
        End Set
    End Property

    Public Property UseDesignatedImmediateExpensingProperties() As Boolean
        Get
            Return mblnUseDesignatedImmediateExpensingProperties
        End Get
        Set(blnNewValue As Boolean)
            mblnUseDesignatedImmediateExpensingProperties = blnNewValue
        End Set
    End Property
#End Region

#Region " Public Class Methods "
    ''' <summary>
    ''' Field-level checks run in declaration order, and the method stops at the first failure, so
    ''' only that field's error is left in glbError. Passing every check returns True.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' An ID may be empty (not yet assigned) or exactly 36 characters long. A 35-character
        ' value fails here. The plain And operator evaluates both Len calls, which is harmless
        ' because Len of an empty string is 0.
        If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
            glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If ((Len(mstrCapitalAssetID) <> 0) And (Len(mstrCapitalAssetID) <> 36)) Then
            glbError.SetError(-1175107497, menmFields.CapitalAssetID, "CapitalAssetID", "", "")
            Return False
        End If

        If ((Len(mstrCCAScheduleID) <> 0) And (Len(mstrCCAScheduleID) <> 36)) Then
            glbError.SetError(-1175107497, menmFields.CCAScheduleID, "CCAScheduleID", "", "")
            Return False
        End If

        ' The schedule ID is optional for the length check above but required here, so an empty ID
        ' is reported with its own code before any lookup.
        If mstrCCAScheduleID = String.Empty Then
            glbError.SetError(1067296858, menmFields.CCAScheduleID, "CCAScheduleID", "", "")
            Return False
        End If

        ' The ID is known to be non-empty at this point, so Nothing from GetCCASchedule means the
        ' provider found no schedule with that key.
        If GetCCASchedule() Is Nothing Then
            glbError.SetError(888933933, menmFields.CCAScheduleID, "CCAScheduleID", "", "")
            Return False
        End If

        ' Description must be 1 to 50 characters after the setter's trim. A value of only spaces
        ' trims to length 0 and fails the minimum check below.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(1183093767, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(-474765871, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrSerialNumber) > mcintSerialNumberMaxLength Then
            glbError.SetError(1183093767, menmFields.SerialNumber, "SerialNumber", "", "")
            Return False
        End If

        If Len(mstrSerialNumber) < mcintSerialNumberMinLength Then
            glbError.SetError(-474765871, menmFields.SerialNumber, "SerialNumber", "", "")
            Return False
        End If

        ' The default Date value from the parameterless constructor lies below this lower bound,
        ' so a new object fails here until PurchaseDate is set.
        If mdtmPurchaseDate < New Date(1900, 1, 1) Then
            glbError.SetError(-336118012, menmFields.PurchaseDate, "PurchaseDate", "", "")
            Return False
        End If

        ' All money fields share the 0 to 99999999.99 range. For example, 100000000 fails here,
        ' and the bounds are passed to SetError as strings.
        If (mdecOriginalCost < mcdecOriginalCostMinValue) Or (mdecOriginalCost > mcdecOriginalCostMaxValue) Then
            glbError.SetError(-272612277, menmFields.OriginalCost, "OriginalCost", mcdecOriginalCostMinValue.ToString, mcdecOriginalCostMaxValue.ToString)
            Return False
        End If

        ' The setter stores up to four places while this call checks against 2, so the two limits
        ' can disagree. This check runs only after the range check has passed.
        If Not CheckDecimals(mdecOriginalCost, 2) Then
            glbError.SetError(112174595, menmFields.OriginalCost, "OriginalCost", mcdecOriginalCostMinValue.ToString, mcdecOriginalCostMaxValue.ToString)
            Return False
        End If

        If (mdecAdjustedCost < mcdecAdjustedCostMinValue) Or (mdecAdjustedCost > mcdecAdjustedCostMaxValue) Then
            glbError.SetError(-272612277, menmFields.AdjustedCost, "AdjustedCost", mcdecAdjustedCostMinValue.ToString, mcdecAdjustedCostMaxValue.ToString)
            Return False
        End If

        If Not CheckDecimals(mdecAdjustedCost, 2) Then
            glbError.SetError(112174595, menmFields.AdjustedCost, "AdjustedCost", mcdecAdjustedCostMinValue.ToString, mcdecAdjustedCostMaxValue.ToString)
            Return False
        End If

        If (mdecGSTPaid < mcdecGSTPaidMinValue) Or (mdecGSTPaid > mcdecGSTPaidMaxValue) Then
            glbError.SetError(-272612277, menmFields.GSTPaid, "GSTPaid", mcdecGSTPaidMinValue.ToString, mcdecGSTPaidMaxValue.ToString)
            Return False
        End If

        If Not CheckDecimals(mdecGSTPaid, 2) Then
            glbError.SetError(112174595, menmFields.GSTPaid, "GSTPaid", mcdecGSTPaidMinValue.ToString, mcdecGSTPaidMaxValue.ToString)
            Return False
        End If

        If (mdecScreenPSTAmount < mcdecScreenPSTAmountMinValue) Or (mdecScreenPSTAmount > mcdecScreenPSTAmountMaxValue) Then
            glbError.SetError(-272612277, menmFields.ScreenPSTAmount, "ScreenPSTAmount", mcdecScreenPSTAmountMinValue.ToString, mcdecScreenPSTAmountMaxValue.ToString)
            Return False
        End If

        If Not CheckDecimals(mdecScreenPSTAmount, 2) Then
            glbError.SetError(112174595, menmFields.ScreenPSTAmount, "ScreenPSTAmount", mcdecScreenPSTAmountMinValue.ToString, mcdecScreenPSTAmountMaxValue.ToString)
            Return False
        End If

        If (mdecPSTPaid < mcdecPSTPaidMinValue) Or (mdecPSTPaid > mcdecPSTPaidMaxValue) Then
            glbError.SetError(-272612277, menmFields.PSTPaid, "PSTPaid", mcdecPSTPaidMinValue.ToString, mcdecPSTPaidMaxValue.ToString)
            Return False
        End If

        If Not CheckDecimals(mdecPSTPaid, 2) Then
            glbError.SetError(112174595, menmFields.PSTPaid, "PSTPaid", mcdecPSTPaidMinValue.ToString, mcdecPSTPaidMaxValue.ToString)
            Return False
        End If

        ' AssetLife is an Integer, so it gets a range check only, from 0 to 99 inclusive.
        If (mintAssetLife < mcintAssetLifeMinValue) Or (mintAssetLife > mcintAssetLifeMaxValue) Then
            glbError.SetError(-272612277, menmFields.AssetLife, "AssetLife", mcintAssetLifeMinValue.ToString, mcintAssetLifeMaxValue.ToString)
            Return False
        End If

        If (mdecSalvageValue < mcdecSalvageValueMinValue) Or (mdecSalvageValue > mcdecSalvageValueMaxValue) Then
            glbError.SetError(-272612277, menmFields.SalvageValue, "SalvageValue", mcdecSalvageValueMinValue.ToString, mcdecSalvageValueMaxValue.ToString)
            Return False
        End If

        If Not CheckDecimals(mdecSalvageValue, 2) Then
            glbError.SetError(112174595, menmFields.SalvageValue, "SalvageValue", mcdecSalvageValueMinValue.ToString, mcdecSalvageValueMaxValue.ToString)
            Return False
        End If

        ' The rate is bounded from 0 to 100, and its setter has already rounded it to two places.
        If (mdecManagementDepreciationRate < mcdecManagementDepreciationRateMinValue) Or (mdecManagementDepreciationRate > mcdecManagementDepreciationRateMaxValue) Then
            glbError.SetError(-272612277, menmFields.ManagementDepreciationRate, "ManagementDepreciationRate", mcdecManagementDepreciationRateMinValue.ToString, mcdecManagementDepreciationRateMaxValue.ToString)
            Return False
        End If

        If (mdecNetBookValue < mcdecNetBookValueMinValue) Or (mdecNetBookValue > mcdecNetBookValueMaxValue) Then
            glbError.SetError(-272612277, menmFields.NetBookValue, "NetBookValue", mcdecNetBookValueMinValue.ToString, mcdecNetBookValueMaxValue.ToString)
            Return False
        End If

        If Not CheckDecimals(mdecNetBookValue, 2) Then
            glbError.SetError(112174595, menmFields.NetBookValue, "NetBookValue", mcdecNetBookValueMinValue.ToString, mcdecNetBookValueMaxValue.ToString)
            Return False
        End If

        ' BusinessPercent uses the same 0 to 100 range as the rate. The stricter rules tying it to
        ' the drawing account live in IsValidForInsertUpdate, which runs earlier.
        If (mdecBusinessPercent < mcdecBusinessPercentMinValue) Or (mdecBusinessPercent > mcdecBusinessPercentMaxValue) Then
            glbError.SetError(-272612277, menmFields.BusinessPercent, "BusinessPercent", mcdecBusinessPercentMinValue.ToString, mcdecBusinessPercentMaxValue.ToString)
            Return False
        End If

        ' The drawing account ID follows the same empty-or-36-characters rule as the other IDs.
        ' Unlike the schedule ID, it may stay empty.
        If ((Len(mstrPersonalDrawingAccountID) <> 0) And (Len(mstrPersonalDrawingAccountID) <> 36)) Then
            glbError.SetError(-1175107497, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
            Return False
        End If

        ' The account is loaded and checked only when an ID is present. An empty ID skips all
        ' three account checks.
        If mstrPersonalDrawingAccountID <> String.Empty Then
            Dim objPDAccount As clsGXAccounts
            objPDAccount = GetPersonalDrawingAccount()

            If objPDAccount Is Nothing Then
                glbError.SetError(888933933, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
                Return False
            End If

            ' InStr searches for the account's TypeCode within the literal "D". A TypeCode of "D"
            ' yields 1 and passes, while "A" yields 0 and is rejected.
            If InStr("D", objPDAccount.TypeCode) = 0 Then
                glbError.SetError(1296435713, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
                Return False
            End If

            ' The account must also be postable. This check runs only after the existence and type
            ' checks have passed.
            If objPDAccount.IsPostable = False Then
                glbError.SetError(7373719, menmFields.PersonalDrawingAccountID, "PersonalDrawingAccountID", "", "")
                Return False
            End If

        End If

        ' Tag must be 0 to 100 characters after trimming. Notes has no length check in this
        ' method.
        If Len(mstrTag) > mcintTagMaxLength Then
            glbError.SetError(1183093767, menmFields.Tag, "Tag", "", "")
            Return False
        End If

        If Len(mstrTag) < mcintTagMinLength Then
            glbError.SetError(-474765871, menmFields.Tag, "Tag", "", "")
            Return False
        End If


        ' Reached only when every check above has passed.
        Return True
    End Function

    ''' <summary>
    ''' Blocks deletion of a missing asset, or of one still referenced by transaction details or
    ''' fair market values. The referring table's description is passed to SetError so the error can
    ''' name it.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' This existence check uses the stored CapitalAssetID, so an object whose ID was never set
        ' is expected to fail here before any counting.
        If Not prvGXCapitalAssets.Exists(mstrCapitalAssetID) Then
            glbError.SetError(-1498521962, "", "", "")
            Return False
        End If

        ' Any count above zero blocks the delete. For example, a single transaction detail row
        ' that points at the asset is enough.
        If (prvGXTransactionDetails.CountByCapitalAssetID(mstrCapitalAssetID) > 0) Then
            glbError.SetError(-505307653, menmFields.CapitalAssetID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If

        ' Checked only after the transaction details count returns zero. A failure here reports
        ' the fair market values table instead.
        If (prvGXCapitalAssetFairMarketValues.CountByCapitalAssetID(mstrCapitalAssetID) > 0) Then
            glbError.SetError(-505307653, menmFields.CapitalAssetID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CapitalAssetFairMarketValues), "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns Nothing for an empty ID without calling the provider. Otherwise it returns whatever
    ''' prvGXCCASchedule.GetByKey yields, and validation treats Nothing as an unknown schedule.
    ''' </summary>
    Public Function GetCCASchedule() As clsGXCCASchedule
        If mstrCCAScheduleID = String.Empty Then Return Nothing

        Return prvGXCCASchedule.GetByKey(mstrCCAScheduleID)
    End Function

    ''' <summary>
    ''' Follows the same empty-ID shortcut as GetCCASchedule. IsValidForInsertUpdateGen calls it
    ''' only when the ID is non-empty.
    ''' </summary>
    Public Function GetPersonalDrawingAccount() As clsGXAccounts
        If mstrPersonalDrawingAccountID = String.Empty Then Return Nothing

        Return prvGXAccounts.GetByKey(mstrPersonalDrawingAccountID)
    End Function

    ''' <summary>
    ''' The key used to identify this asset in lists is its CapitalAssetID, not its RowID.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrCapitalAssetID
    End Function

    ''' <summary>
    ''' MemberwiseClone copies every field. All fields are strings, dates, decimals, integers or
    ''' booleans, so setting a property on the copy leaves the original's fields unchanged.
    ''' </summary>
    Public Function Clone() As clsGXCapitalAssets

        Return DirectCast(Me.MemberwiseClone(), clsGXCapitalAssets)

    End Function

    ''' <summary>
    ''' Sets every field except RowID and CapitalAssetID, which stay empty until assigned through
    ''' their properties.
    ''' </summary>
    Public Sub New(ByVal strCCAScheduleID As String, _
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
                   ByVal strTag As String, _
                   ByVal strNotes As String, _
                   ByVal blnUseAcceleratedInvestmentIncentive As Boolean, _
                   ByVal blnUseDesignatedImmediateExpensingProperties As Boolean)

        ' The defaults match the parameterless constructor and are then overwritten below. Because
        ' the parameters are assigned directly, a Nothing string argument leaves that field
        ' Nothing, and decimals are stored unrounded.
        mstrRowID = String.Empty
        mstrCapitalAssetID = String.Empty
        mstrCCAScheduleID = String.Empty
        mstrDescription = String.Empty
        mstrSerialNumber = String.Empty
        mdtmPurchaseDate = Nothing
        mstrPersonalDrawingAccountID = String.Empty
        mstrTag = String.Empty
        mstrNotes = String.Empty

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
        mstrNotes = strNotes
        mblnUseAcceleratedInvestmentIncentive = blnUseAcceleratedInvestmentIncentive
        mblnUseDesignatedImmediateExpensingProperties = blnUseDesignatedImmediateExpensingProperties
    End Sub

    ''' <summary>
    ''' Leaves all strings empty, the date at its default and the numbers at zero. With these values
    ''' the object fails validation until CCAScheduleID, Description and PurchaseDate are set.
    ''' </summary>
    Public Sub New()

        mstrRowID = String.Empty
        mstrCapitalAssetID = String.Empty
        mstrCCAScheduleID = String.Empty
        mstrDescription = String.Empty
        mstrSerialNumber = String.Empty
        mdtmPurchaseDate = Nothing
        mstrPersonalDrawingAccountID = String.Empty
        mstrTag = String.Empty
        mstrNotes = String.Empty

    End Sub
#End Region

#Region " Validation Routines "

    ''' <summary>
    ''' Every money field allows 0 through 99999999.99, which fits ten digits with two after the
    ''' decimal point. The rate and the business percentage allow 0 through 100.
    ''' </summary>
    Friend Const mcdecOriginalCostMinValue As Decimal = Decimal.Zero
    Friend Const mcdecOriginalCostMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAdjustedCostMinValue As Decimal = Decimal.Zero
    Friend Const mcdecAdjustedCostMaxValue As Decimal = 99999999.99D
    Friend Const mcdecGSTPaidMinValue As Decimal = Decimal.Zero
    Friend Const mcdecGSTPaidMaxValue As Decimal = 99999999.99D
    Friend Const mcdecScreenPSTAmountMinValue As Decimal = Decimal.Zero
    Friend Const mcdecScreenPSTAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecPSTPaidMinValue As Decimal = Decimal.Zero
    Friend Const mcdecPSTPaidMaxValue As Decimal = 99999999.99D
    Friend Const mcdecSalvageValueMinValue As Decimal = Decimal.Zero
    Friend Const mcdecSalvageValueMaxValue As Decimal = 99999999.99D
    Friend Const mcdecManagementDepreciationRateMinValue As Decimal = Decimal.Zero
    Friend Const mcdecManagementDepreciationRateMaxValue As Decimal = 100D
    Friend Const mcdecNetBookValueMinValue As Decimal = Decimal.Zero
    Friend Const mcdecNetBookValueMaxValue As Decimal = 99999999.99D
    Friend Const mcdecBusinessPercentMinValue As Decimal = Decimal.Zero
    Friend Const mcdecBusinessPercentMaxValue As Decimal = 100D

#End Region

#Region " Validation Methods "

    ''' <summary>
    ''' Business rules checked before the field checks. Because they run first, their error codes
    ''' take precedence over the generic range errors for the same fields.
    ''' </summary>
    Public Function IsValidForInsertUpdate() As Boolean

        ' Partial business use requires a personal drawing account. A value of 80 with an empty
        ' account ID fails here, while 100 with an empty ID passes.
        If mdecBusinessPercent < 100 AndAlso Len(mstrPersonalDrawingAccountID) = 0 Then
            glbError.SetError(-1855177663, menmFields.BusinessPercent, "", "", "")
            Return False
        End If

        ' With no account, a value of 0 has already failed the check above. This check therefore
        ' rejects 0 only when an account is given.
        If mdecBusinessPercent = 0 Then
            glbError.SetError(107071405, menmFields.BusinessPercent, "", "", "")
            Return False
        End If

        ' Reports a negative cost with its own code before the generic range check in
        ' IsValidForInsertUpdateGen can report it.
        If mdecOriginalCost < 0 Then
            glbError.SetError(999400891, menmFields.OriginalCost, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Insert and update share the same two validation passes in the same order. The first failure
    ''' stops the run, and its error is the one left in glbError.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdate() Then Return False
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdate() Then Return False
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Deletion has only the generated checks, with no business-rule pass before them.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then Return False
        Return True

    End Function

    ''' <summary>
    ''' TryCast yields Nothing both for Nothing and for any other type, so each of those cases
    ''' throws ArgumentException instead of returning a comparison.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo

        Dim objGXCapitalAssets As clsGXCapitalAssets
        objGXCapitalAssets = TryCast(obj, clsGXCapitalAssets)

        If objGXCapitalAssets Is Nothing Then
            Throw New System.ArgumentException("Object is not clsGXCapitalAssets")
        End If

        ' Orders assets by Description using String.CompareTo, which compares by the current
        ' culture. Assets with equal descriptions compare as 0.
        Return Description.CompareTo(objGXCapitalAssets.Description)

    End Function

#End Region

End Class
