''' <summary>
''' Holds one monthly fair-market-value entry for a capital asset, keyed by year, month and capital
''' asset ID, plus a RowID GUID string. The property setters normalize input: strings are trimmed
''' and Nothing becomes empty, and TotalValue is rounded. IsValidForInsert and IsValidForUpdate both
''' run IsValidForInsertUpdateGen. It checks the fields in a fixed order, stops at the first failure
''' and reports it through glbError.SetError, so each call raises at most one error.
''' IsValidForDelete checks through prvGXCapitalAssetFairMarketValues that a record with the same
''' year, month and asset ID exists.
''' </summary>
Class clsGXCapitalAssetFairMarketValues
    Protected mstrRowID As String =             String.Empty 					'GUID
    Protected mintYear As Integer
    Protected mintMonth As Integer
    Protected mstrCapitalAssetID As String =             String.Empty 					'GUID
    Protected mdecTotalValue As Decimal
    ''' <summary>
    ''' Inclusive bounds used by IsValidForInsertUpdateGen, which also passes them as text to the
    ''' error message.
    ''' </summary>
    Friend Const mcintYearMinValue As Integer = 1900 
    Friend Const mcintYearMaxValue As Integer = 2999 
    Friend Const mcintMonthMinValue As Integer = 1 
    Friend Const mcintMonthMaxValue As Integer = 12 
    Friend Const mcdecTotalValueMinValue As Decimal = 0D
    Friend Const mcdecTotalValueMaxValue As Decimal = 99999999.99D

    ''' <summary>
    ''' Field codes passed to glbError.SetError so the reported error names the failing field.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 162
        Year = 163
        Month = 164
        CapitalAssetID = 165
        TotalValue = 166
    End Enum

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Storing empty instead of Nothing lets the Len and String.Empty checks in validation
            ' work without null tests.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Return Me.mintYear
        End Get
        Set(ByVal Value As Integer)
            mintYear = Value
        End Set
    End Property

    Public Property Month() As Integer
        Get
            Return Me.mintMonth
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
            Return Me.mdecTotalValue
        End Get
        Set(ByVal Value As Decimal)
            ' Rounding keeps four places, so 10.123456 becomes 10.1235. That value then fails the
            ' two-decimal check in validation instead of being cut down silently.
            mdecTotalValue = System.Math.Round(Value, 4)
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean
        ' An empty RowID is accepted, and any other value must be exactly 36 characters long. Only
        ' the length is checked.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
            Return False
        End If

        If mintYear < mcintYearMinValue Or mintYear > mcintYearMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Year, "Year", mcintYearMinValue.ToString, mcintYearMaxValue.ToString)
            Return False
        End If

        If mintMonth < mcintMonthMinValue Or mintMonth > mcintMonthMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Month, "Month", mcintMonthMinValue.ToString, mcintMonthMaxValue.ToString)
            Return False
        End If

        If Len(mstrCapitalAssetID) <> 0 And Len(mstrCapitalAssetID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CapitalAssetID, "CapitalAssetID")
            Return False
        End If

        ' An empty ID passes the length check above, so it is rejected here as required.
        If mstrCapitalAssetID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.CapitalAssetID, "CapitalAssetID")
            Return False
        End If

        ' Runs only after the ID is known to be non-empty and well sized. A Nothing result from
        ' the lookup is reported as a missing asset.
        If GetCapitalAsset() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CapitalAssetID, "CapitalAssetID")
            Return False
        End If


        If mdecTotalValue < mcdecTotalValueMinValue Or mdecTotalValue > mcdecTotalValueMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.TotalValue, "TotalValue", mcdecTotalValueMinValue.ToString, mcdecTotalValueMaxValue.ToString)
            Return False
        End If

        ' Runs after the range check, so 12.345 is in range but fails here for having three
        ' decimals.
        If Not utlCmn.CheckDecimals(mdecTotalValue, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.TotalValue, "TotalValue", mcdecTotalValueMinValue.ToString, mcdecTotalValueMaxValue.ToString)
            Return False
        End If

        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence is checked by year, month and asset ID, not by RowID.
        If Not prvGXCapitalAssetFairMarketValues.Exists(mintYear, mintMonth, mstrCapitalAssetID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
            Return False
        End If

        Return True
    End Function

    Public Function GetCapitalAsset() As clsGXCapitalAssets
        If mstrCapitalAssetID = String.Empty Then
            Return Nothing
        End If

        Return prvGXCapitalAssets.GetByKey(mstrCapitalAssetID)
    End Function

    Public Function GetListKey() As String
        ' Joins the values with commas and no padding, so month 3 appears as "3".
        Return mintYear & "," & mintMonth & "," & mstrCapitalAssetID
    End Function

    Public Function Clone() As clsGXCapitalAssetFairMarketValues
        ' A shallow copy, but every field is a value type or an immutable String, so changing the
        ' copy leaves the original unchanged.
        Return Me.MemberwiseClone
    End Function
    ''' <summary>
    ''' Assigns the fields directly and skips the setters, so the asset ID is not trimmed and the
    ''' value is not rounded, and RowID stays empty.
    ''' </summary>
    Public Sub New(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strCapitalAssetID As String, ByVal decTotalValue As Decimal)
        mintYear = intYear
        mintMonth = intMonth
        mstrCapitalAssetID = strCapitalAssetID
        mdecTotalValue = decTotalValue
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Insert and update apply the same checks.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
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
