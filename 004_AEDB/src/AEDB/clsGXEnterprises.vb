' Holds one enterprise record (description, notes, active flag) and validates it. Insert and
' update checks enforce field lengths and require the description to be unique among enterprises.
' Delete checks confirm that the record exists and that no report filter or enterprise split still
' refers to it. Checks run in order and stop at the first failure, which is reported through
' glbError together with a menmFields value.
Namespace AEDB
Partial Friend Class clsGXEnterprises

    Protected mstrRowID As String = String.Empty
    Protected mstrEnterpriseID As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mstrNotes As String = String.Empty
    Protected mblnIsActive As Boolean

    ''' <summary>
    ''' Only the maximum lengths are read by the validation below; the lower bound of 1 for
    ''' Description is written as a literal there.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintNotesMinLength As Integer = 0
    Friend Const mcintNotesMaxLength As Integer = 1000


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

    Public Property EnterpriseID() As String
        Get
            Return mstrEnterpriseID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrEnterpriseID = String.Empty
            Else
                mstrEnterpriseID = Value.Trim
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
                mstrDescription = Value.Trim
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstrNotes
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrNotes = String.Empty
            Else
                mstrNotes = Value.Trim
            End If
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mblnIsActive
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActive = Value
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objMatchingTarget As clsGXEnterprises

        ' An ID passes when it is empty or exactly 36 characters. EnterpriseID is not required
        ' here, so a new record without one passes.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            Call glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If Len(mstrEnterpriseID) <> 0 And Len(mstrEnterpriseID) <> 36 Then
            Call glbError.SetError(4754, menmFields.EnterpriseID, "EnterpriseID", "", "")
            Return False
        End If

        ' The length is measured after the setter's trim, so 52 characters with one leading and
        ' one trailing space counts as 50 and passes.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            Call glbError.SetError(3014, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrDescription) < 1 Then
            Call glbError.SetError(4751, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrNotes) > mcintNotesMaxLength Then
            Call glbError.SetError(3014, menmFields.Notes, "Notes", "", "")
            Return False
        End If

        If Len(mstrNotes) < 0 Then
            Call glbError.SetError(4751, menmFields.Notes, "Notes", "", "")
            Return False
        End If


        ' A match is rejected only when it is a different row. Updating a record whose description
        ' is unchanged finds itself and passes. An insert with an empty RowID conflicts with any
        ' existing match that has a non-empty RowID.
        objMatchingTarget = prvGXEnterprises.GetByDescription(mstrDescription)
        If Not (objMatchingTarget Is Nothing) Then
            If Not (objMatchingTarget.RowID = mstrRowID) Then
                Call glbError.SetError(4876, menmFields.Description, "Description", "", "")
                Return False
            End If
        End If


        Return True

    End Function

    ''' <summary>
    ''' Referencing tables are checked in order, and the first one still holding rows blocks the
    ''' delete with 3016 and that table's display name.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXEnterprises.Exists(mstrEnterpriseID) Then
            Call glbError.SetError(3017, "", "", "")
            Return False
        End If

        If prvGXReportFilterEnterprises.CountByEnterpriseID(mstrEnterpriseID) > 0 Then
            Call glbError.SetError(3016, menmFields.EnterpriseID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.ReportFilterEnterprises), "", "")
            Return False
        End If

        If prvGXEnterpriseSplits.CountByEnterpriseID(mstrEnterpriseID) > 0 Then
            Call glbError.SetError(3016, menmFields.EnterpriseID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.EnterpriseSplits), "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetListKey() As String

        ' Unlike the split class, the key is the single EnterpriseID value.
        Return mstrEnterpriseID

    End Function

    Public Function Clone() As clsGXEnterprises
        Return DirectCast(Me.MemberwiseClone, clsGXEnterprises)
    End Function

    ''' <summary>
    ''' These numbers are passed to glbError.SetError to say which field failed.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 348
        EnterpriseID = 349
        Description = 350
        Notes = 351
        IsActive = 352
    End Enum

End Class
End Namespace
