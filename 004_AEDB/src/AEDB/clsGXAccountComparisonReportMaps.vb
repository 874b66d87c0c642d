' Holds one comparison-report map, the record that categories point to through MapID, and
' validates it for insert, update and delete. Validation checks the GUID lengths and that MapType
' is listed in the static AccountMapType lookup. It also checks the description length and that no
' other map already uses the same description. A map can be deleted only while it exists and no
' category still counts it by MapID.
Namespace AEDB
Friend Class clsGXAccountComparisonReportMaps

    '  Private variables to hold the property values

    Protected mstrRowID As String = String.Empty
    Protected mstrMapID As String = String.Empty
    Protected mstrMapType As String
    Protected mstrDescription As String = String.Empty

    '  Constant variable to define the column lengths
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50

    '  Constant variable to define the column positions
    Friend Enum menmFields
        RowID = 10
        MapID
        MapType
        Description
    End Enum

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

    Public Property MapID() As String
        Get
            Return mstrMapID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrMapID = String.Empty
            Else
                mstrMapID = Value.Trim
            End If
        End Set
    End Property

    Public Property MapType() As String
        Get
            Return mstrMapType
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrMapType = String.Empty
            Else
                mstrMapType = Value.Trim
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

    ''' <summary>
    ''' MapID may be empty here; only its length is checked, and it is not required.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objTest As clsGXAccountComparisonReportMaps = Nothing

        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If (Len(mstrMapID) <> 0) And (Len(mstrMapID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.MapID, "MapID", "", "")
            Return False
        End If

        ' The map type must be one of the entries mgrGXStatic holds for AccountMapType; any other
        ' text is reported as outside the allowed values.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountMapType, mstrMapType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.MapType, "MapType", "", "")
            Return False
        End If

        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        ' Descriptions must be unique among maps. A match with this object's own RowID is the
        ' record itself being updated, and it passes. A match with a different RowID is reported
        ' with message number 4876, so an insert whose RowID is still empty fails against any
        ' stored map whose RowID is set.
        objTest = prvGXAccountComparisonReportMaps.GetByDescription(mstrDescription)

        If objTest IsNot Nothing AndAlso objTest.RowID <> mstrRowID Then
            glbError.SetError(4876, menmFields.Description, "Description", "", "")
            Return False
        End If


        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXAccountComparisonReportMaps.Exists(mstrMapID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        ' Categories refer to maps through MapID, so a map still used by any category cannot be
        ' deleted; the error names the categories table.
        If prvGXAccountComparisonReportCategories.CountByMapID(mstrMapID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.MapID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AccountComparisonReportCategories), "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetListKey() As String

        Return mstrMapID

    End Function

    Public Function Clone() As clsGXAccountComparisonReportMaps

        Return CType(MemberwiseClone(), clsGXAccountComparisonReportMaps)

    End Function

    ''' <summary>
    ''' Stores the type and description as passed, without trimming; RowID and MapID stay empty.
    ''' </summary>
    Public Sub New(ByVal strMapType As String, ByVal strDescription As String)
        mstrMapType = strMapType
        mstrDescription = strDescription
    End Sub

    Public Sub New()
        '  Nothing to do.
    End Sub

    ''' <summary>
    ''' Insert and update share the same checks.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True
    End Function

    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then Return False
        Return True
    End Function

End Class
End Namespace
