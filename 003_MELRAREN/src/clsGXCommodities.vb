''' <summary>
''' Holds one commodity record (row id, commodity id, description, quantity label) and decides
''' whether it may be inserted, updated or deleted. The setters turn Nothing into an empty string
''' and trim other input, so the length checks see normalized values. Insert and update run the
''' generic field checks and then a description-uniqueness lookup through prvGXCommodities, and
''' IsValidForInsert rewrites two generic errors into commodity-specific messages. Delete checks
''' that the commodity exists and that three other tables do not reference it. Each validator stops
''' at the first failing rule, records it in glbError and returns False.
''' </summary>
Friend Class clsGXCommodities

    Protected mstrRowID As String = String.Empty
    Protected mstrCommodityID As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mstrQuantityLabel As String = String.Empty

    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintQuantityLabelMinLength As Integer = 0
    Friend Const mcintQuantityLabelMaxLength As Integer = 10

    ''' <summary>
    ''' Field codes passed to glbError.SetError so an error names its field; IsValidForInsert
    ''' compares glbError.ErrorField against them.
    ''' </summary>
    Friend Enum menmFields
        RowID = 267
        CommodityID = 268
        Description = 269
        QuantityLabel = 270
    End Enum

    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal strValue As String)
            ' The same rule holds in all four setters: for example "  Wheat " is stored as
            ' "Wheat", so validation counts 5 characters.
            If strValue Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strValue.Trim
            End If
        End Set
    End Property
    Public Property CommodityID() As String
        Get
            CommodityID = mstrCommodityID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrCommodityID = String.Empty
            Else
                mstrCommodityID = strValue.Trim
            End If
        End Set
    End Property
    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = strValue.Trim
            End If
        End Set
    End Property

    Public Property QuantityLabel() As String
        Get
            QuantityLabel = mstrQuantityLabel
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrQuantityLabel = String.Empty
            Else
                mstrQuantityLabel = strValue.Trim
            End If
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objSameKey As clsGXCommodities = Nothing

        ' An id passes only if it is empty or exactly 36 characters long. Only the length is
        ' checked, not the content, and an empty id is accepted.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False

        ElseIf Len(mstrCommodityID) <> 0 And Len(mstrCommodityID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CommodityID, "CommodityID", "", "")
            Return False

        ElseIf Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return False

        ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return False

        ElseIf Len(mstrQuantityLabel) > mcintQuantityLabelMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.QuantityLabel, "QuantityLabel", "", "")
            Return False

        ElseIf Len(mstrQuantityLabel) < mcintQuantityLabelMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.QuantityLabel, "QuantityLabel", "", "")
            Return False
        Else
            ' Another record with the same description is a conflict only when its RowID differs.
            ' A record being updated therefore keeps its own description. A new record with an
            ' empty RowID conflicts with any existing match.
            objSameKey = prvGXCommodities.GetByDescription(mstrDescription)
            If Not objSameKey Is Nothing Then
                If objSameKey.RowID <> mstrRowID Then
                    glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.Description, "Description", "", "")
                    Return False
                End If
            End If
            Return True
        End If

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Delete looks the record up by CommodityID, not RowID.
        If Not prvGXCommodities.Exists(mstrCommodityID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        ' Reference tables are checked in this order. The first table still holding rows for this
        ' commodity is named in the UsedByAnotherTable error.
        If prvGXTransactionCommoditiesExpense.CountByCommodityID((mstrCommodityID)) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CommodityID, _
                    mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionCommoditiesExpense), "", "")
            Return False
        End If

        If prvGXBenchmarkingSettings.CountByCostOfProductionCommodityID((mstrCommodityID)) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CommodityID, _
                    mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BenchmarkingSettings), "", "")
            Return False
        End If

        If prvGXTransactionCommoditiesProduction.CountByCommodityID((mstrCommodityID)) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CommodityID, _
                    mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionCommoditiesProduction), "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Lists key records by CommodityID.
    ''' </summary>
    Public Function GetListKey() As String

        Return mstrCommodityID

    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. All fields are strings, so the copy's fields can be
    ''' set without changing the original.
    ''' </summary>
    Public Function Clone() As clsGXCommodities

        Return MyBase.MemberwiseClone()

    End Function

    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters, so these values are neither trimmed nor
    ''' converted from Nothing.
    ''' </summary>
    Public Sub New(ByVal strDescription As String, _
                ByVal strQuantityLabel As String)

        mstrDescription = strDescription
        mstrQuantityLabel = strQuantityLabel

    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Maps a too-short description to DescriptionRequired and a uniqueness conflict to
    ''' DescriptionMustBeUnique. Any other error code, or a conflict on another field, is left as
    ''' the generic check set it.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Select Case glbError.ErrorCode
                Case utlMsgBase.DatagenNew.StringTooSmallForField
                    If glbError.ErrorField = menmFields.Description Then glbError.SetError(utlMsgBase.Commodities.DescriptionRequired, menmFields.Description, "", "", "")
                Case utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord
                    If glbError.ErrorField = menmFields.Description Then glbError.SetError(utlMsgBase.Commodities.DescriptionMustBeUnique, menmFields.Description, "", "", "")
            End Select
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Update applies the insert rules. The RowID comparison in the uniqueness check is what lets
    ''' an existing record pass.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        Return Me.IsValidForInsert()

    End Function

    ''' <summary>
    ''' Only the generic delete rules apply; glbError already holds the reason when this returns
    ''' False.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then
            Return False
        End If


        Return True

    End Function
End Class
