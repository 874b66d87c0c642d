' Holds one monthly total value for a capital asset, identified by Year, Month and CapitalAssetID,
' and checks it before it is inserted, updated or deleted. The property setters trim strings, turn
' Nothing into an empty string and round TotalValue to four places, but the field-taking
' constructor stores its arguments exactly as given. IsValidForInsert and IsValidForUpdate both
' run IsValidForInsertUpdateGen, which stops at the first failing field, records the error through
' glbError.SetError and returns False. The CapitalAssetID check loads the parent asset through
' GetCapitalAsset, and IsValidForDelete looks up a row with the same Year, Month and
' CapitalAssetID.
Namespace AEDB
Friend Class clsGXCapitalAssetFairMarketValues

    'GENERATED PROPERTY                     DO NOT ADD PROPERTY CODE HERE
    '****************************************************************************************************************
    Friend Enum menmFields

        RowID = 161 'note these values must match values in tblFieldDescriptions
        Year = 162
        Month = 163
        CapitalAssetID = 164
        TotalValue = 165

    End Enum

    Protected mstrRowID As String = String.Empty
    Protected mintYear As Integer
    Protected mintMonth As Integer
    Protected mstrCapitalAssetID As String = String.Empty
    Protected mdecTotalValue As Decimal

    ''' <summary>
    ''' Year and Month bounds are inclusive. A new empty instance has Year 0 and Month 0, so it
    ''' fails on Year before any later field is checked.
    ''' </summary>
    Friend Const mcintYearMinValue As Integer = 1900
    Friend Const mcintYearMaxValue As Integer = 2999
    Friend Const mcintMonthMinValue As Integer = 1
    Friend Const mcintMonthMaxValue As Integer = 12
    Friend Const mcdecTotalValueMinValue As Decimal = 0D
    ''' <summary>
    ''' The upper bound has two decimal places but the setter keeps four, so 99999999.9901 is stored
    ''' unchanged and then fails this bound.
    ''' </summary>
    Friend Const mcdecTotalValueMaxValue As Decimal = 99999999.99D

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

    Public Property Year() As Integer
        Get
            Return mintYear
        End Get
        Set(ByVal Value As Integer)
            mintYear = Value
        End Set
    End Property

    Public Property Month() As Integer
        Get
            Return mintMonth
        End Get
        Set(ByVal Value As Integer)
            mintMonth = Value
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

    Public Property TotalValue() As Decimal
        Get
            Return mdecTotalValue
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round uses its default round-half-to-even rule, so 1.23456 is stored as 1.2346
            ' and 2.00005 as 2.0000.
            mdecTotalValue = Math.Round(Value, 4)
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        'validate rowid
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        'validate year
        If (mintYear < mcintYearMinValue) Or (mintYear > mcintYearMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Year, "Year", mcintYearMinValue.ToString, mcintYearMaxValue.ToString)
            Return False
        End If

        'validate month
        If (mintMonth < mcintMonthMinValue) Or (mintMonth > mcintMonthMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Month, "Month", mcintMonthMinValue.ToString, mcintMonthMaxValue.ToString)
            Return False
        End If

        'validate capitalassetid
        If (Len(mstrCapitalAssetID) <> 0) And (Len(mstrCapitalAssetID) <> 36) Then
            ' The length test runs first, so only an empty or 36-character ID reaches the empty
            ' test and the lookup. An empty ID gets DatagenNew.ForeignKeyRequired, not the not-found DatagenNew.ForeignRecordMissing.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CapitalAssetID, "CapitalAssetID", "", "")
            Return False
        ElseIf mstrCapitalAssetID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.CapitalAssetID, "CapitalAssetID", "", "")
            Return False
        ElseIf GetCapitalAsset() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CapitalAssetID, "CapitalAssetID", "", "")
            Return False
        End If

        'validate totalvalue
        If (mdecTotalValue < mcdecTotalValueMinValue) Or (mdecTotalValue > mcdecTotalValueMaxValue) Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.TotalValue, "TotalValue", mcdecTotalValueMinValue.ToString, mcdecTotalValueMaxValue.ToString)
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' The row is found by Year, Month and CapitalAssetID, the same three values GetListKey
        ' joins, and not by RowID.
        If prvGXCapitalAssetFairMarketValues.Exists(mintYear, mintMonth, mstrCapitalAssetID) = False Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetCapitalAsset() As AEDB.clsGXCapitalAssets

        If mstrCapitalAssetID = String.Empty Then
            Return Nothing
        End If

        ' Whatever prvGXCapitalAssets.GetByKey returns is passed straight back.
        ' IsValidForInsertUpdateGen treats Nothing as a missing parent.
        Return prvGXCapitalAssets.GetByKey(mstrCapitalAssetID)

    End Function

    Public Function GetListKey() As String

        'GENERATED PROPERTYLIST KEY    DO NOT MODIFY LIST KEY
        '****************************************************************************************************************
        Return mintYear & "," & mintMonth & "," & mstrCapitalAssetID

    End Function

    Public Function Clone() As AEDB.clsGXCapitalAssetFairMarketValues

        ' MemberwiseClone copies each field. Every field is a string or a value type, so changing
        ' a property on the copy leaves the original unchanged.
        Return DirectCast(Me.MemberwiseClone, AEDB.clsGXCapitalAssetFairMarketValues)

    End Function

    ''' <summary>
    ''' The arguments go straight to the fields and bypass the setters: strings are not trimmed,
    ''' Nothing is not turned into an empty string, and TotalValue is not rounded.
    ''' </summary>
    Public Sub New(ByVal intYear As Integer, _
       ByVal intMonth As Integer, _
       ByVal strCapitalAssetID As String, _
       ByVal decTotalValue As Decimal)

        'generated sub new for trasferring to class

        mintYear = intYear
        mintMonth = intMonth
        mstrCapitalAssetID = strCapitalAssetID
        mdecTotalValue = decTotalValue

    End Sub

    Public Sub New()

        'generated sub new for creating empty clas

    End Sub

    Public Function IsValidForInsert() As Boolean

        ' Insert and update run the same generated checks; nothing else is tested here.
        If IsValidForInsertUpdateGen() = False Then Return False

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If IsValidForInsertUpdateGen() = False Then Return False

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If IsValidForDeleteGen() = False Then Return False

        Return True

    End Function

End Class
End Namespace
