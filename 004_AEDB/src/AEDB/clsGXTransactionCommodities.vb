' Holds one TransactionCommodities row, which links a transaction detail to a commodity with a
' crop year and an amount, and validates it before it is saved or deleted. The two foreign keys
' are checked for form, presence and the existence of the parent record. The pair must also not
' already belong to another row. Amount is rounded to four places when set, before any range check
' sees it. Failures go through glbError.SetError and return False. The public IsValidForInsert,
' IsValidForUpdate and IsValidForDelete simply pass on the results of the shared Gen checks.
Namespace AEDB
Friend Class clsGXTransactionCommodities
    '
    ' Mapped to the TransactionCommodities table
    '

#Region " Constants "
    ''' <summary>
    ''' Inclusive CropYear bounds. An unset CropYear of 0 fails until a year is set.
    ''' </summary>
    Friend Const mcintCropYearMinValue As Integer = 1900
    Friend Const mcintCropYearMaxValue As Integer = 2999
    ''' <summary>
    ''' Amount bounds have two decimals while the stored value keeps four, so 99999999.991 is still
    ''' above the maximum and fails.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

    Friend Enum menmFields
        RowID = 785
        TransactionDetailID = 786
        CommodityID = 787
        CropYear = 788
        Amount = 789
    End Enum
#End Region


#Region " Private Variables "
    ''' <summary>
    ''' RowID identifies this row in the uniqueness check. The key used for delete and list display
    ''' is the pair TransactionDetailID and CommodityID.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrTransactionDetailID As String = String.Empty
    Protected mstrCommodityID As String = String.Empty
    Protected mintCropYear As Integer
    Protected mdecAmount As Decimal
#End Region

#Region " Property Routines "
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal strNewValue As String)
            If strNewValue Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strNewValue.Trim
            End If
        End Set
    End Property
    Public Property TransactionDetailID() As String
        Get
            Return mstrTransactionDetailID
        End Get
        Set(ByVal strNewValue As String)
            If strNewValue Is Nothing Then
                mstrTransactionDetailID = String.Empty
            Else
                mstrTransactionDetailID = strNewValue.Trim
            End If
        End Set
    End Property
    Public Property CommodityID() As String
        Get
            Return mstrCommodityID
        End Get
        Set(ByVal strNewValue As String)
            If strNewValue Is Nothing Then
                mstrCommodityID = String.Empty
            Else
                mstrCommodityID = strNewValue.Trim
            End If
        End Set
    End Property
    Public Property CropYear() As Integer
        Get
            Return mintCropYear
        End Get
        Set(ByVal intNewValue As Integer)
            mintCropYear = intNewValue
        End Set
    End Property
    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal decNewValue As Decimal)
            ' Math.Round to four places, for example 12.345678 becomes 12.3457. The range checks
            ' compare the rounded value.
            mdecAmount = System.Math.Round(decNewValue, 4)
        End Set
    End Property
#End Region

#Region " New / Clone "
    ''' <summary>
    ''' Amount is rounded here just as in its setter, but the ID strings are stored without the
    ''' setters' trimming or Nothing handling.
    ''' </summary>
    Public Sub New(ByVal strTransactionDetailID As String, ByVal strCommodityID As String, ByVal intCropYear As Integer, ByVal decAmount As Decimal)

        mstrTransactionDetailID = strTransactionDetailID
        mstrCommodityID = strCommodityID
        mintCropYear = intCropYear
        mdecAmount = System.Math.Round(decAmount, 4)

    End Sub

    Public Sub New()

    End Sub
#End Region

#Region " Validation "
    ''' <summary>
    ''' Checks run in order and return at the first failure, so only one error is recorded per call.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim rGXTransactionCommodityTemp As clsGXTransactionCommodities = Nothing

        ' RowID optional, must be 36 long if not blank
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        ' TransactionDetailID required, must be 36 long, must exist
        If Len(mstrTransactionDetailID) <> 0 And Len(mstrTransactionDetailID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
            Return False
        End If
        If mstrTransactionDetailID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
            Return False
        End If
        ' The ID is non-blank at this point, so Nothing here means the lookup in
        ' prvGXTransactionDetails found no parent.
        If GetTransactionDetail() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
            Return False
        End If

        ' CommodityID required, must be 36 long, must exist
        If Len(mstrCommodityID) <> 0 And Len(mstrCommodityID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CommodityID, "CommodityID", "", "")
            Return False
        End If
        If mstrCommodityID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.CommodityID, "CommodityID", "", "")
            Return False
        End If
        If GetCommodity() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CommodityID, "CommodityID", "", "")
            Return False
        End If

        ' CropYear must be between min and max
        If mintCropYear < mcintCropYearMinValue Or mintCropYear > mcintCropYearMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.CropYear, "CropYear", mcintCropYearMinValue.ToString, mcintCropYearMaxValue.ToString)
            Return False
        End If

        ' Amount must be between min and max
        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If

        ' TransactionDetailID / CommodityID must be unique
        rGXTransactionCommodityTemp = prvGXTransactionCommodities.GetByTransactionDetailIDCommodityID(mstrTransactionDetailID, mstrCommodityID)
        ' A match with a different RowID is another row holding the same pair. A match with the
        ' same RowID is this row being updated and passes. On insert with a blank RowID, any
        ' existing row with a non-blank RowID makes the check fail.
        If Not rGXTransactionCommodityTemp Is Nothing AndAlso rGXTransactionCommodityTemp.RowID <> mstrRowID Then
            ' The error is attached to TransactionDetailID, but the name text lists both key
            ' fields.
            glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.TransactionDetailID, "TransactionDetailID, CommodityID", "", "")
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Must still exist
        If Not prvGXTransactionCommodities.Exists(mstrTransactionDetailID, mstrCommodityID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Insert and update share exactly the same rules, because both only call
    ''' IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Public entry point to the protected IsValidForDeleteGen.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True
    End Function

#End Region

#Region " Parent Routines "
    ''' <summary>
    ''' Returns Nothing without a lookup when the ID is blank. Otherwise it returns the result of
    ''' prvGXTransactionDetails.GetByKey.
    ''' </summary>
    Public Function GetTransactionDetail() As clsGXTransactionDetails
        ' TransactionDetailID supplied?
        If mstrTransactionDetailID = String.Empty Then
            Return Nothing
        Else
            ' Return TransactionDetail object
            Return prvGXTransactionDetails.GetByKey(mstrTransactionDetailID)
        End If
    End Function

    ''' <summary>
    ''' Same pattern as GetTransactionDetail, using prvGXCommodities.
    ''' </summary>
    Public Function GetCommodity() As clsGXCommodities
        ' CommodityID supplied?
        If mstrCommodityID = String.Empty Then
            Return Nothing
        Else
            ' Return Commodity object
            Return prvGXCommodities.GetByKey(mstrCommodityID)
        End If
    End Function

#End Region

#Region " ListView/TreeView Routines "
    ''' <summary>
    ''' Composite key of the two IDs joined by a comma. Two 36-character IDs give a 73-character
    ''' key, and two blank IDs give ",".
    ''' </summary>
    Public Function GetListKey() As String
        ' Return unique identifier
        Return mstrTransactionDetailID + "," + mstrCommodityID
    End Function
#End Region

#Region " Cloning Routines "
    ''' <summary>
    ''' Every field is a string, Integer or Decimal, so the member-wise copy can be edited without
    ''' touching the original.
    ''' </summary>
    Public Function Clone() As clsGXTransactionCommodities
        ' Return copy
        Return DirectCast(Me.MemberwiseClone, clsGXTransactionCommodities)
    End Function
#End Region

End Class
End Namespace
