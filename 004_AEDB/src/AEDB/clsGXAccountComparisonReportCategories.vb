' Holds one category row of an account comparison report and checks it before insert, update or
' delete. The string setters turn Nothing into an empty string and trim text.
' IsValidForInsertUpdateGen then checks the GUID lengths, the sort-order range and the description
' length, and uses GetMap to confirm that MapID names an existing map. It stops at the first
' failure after recording it through glbError. Deletion is refused while any comparison-report
' data row still counts this CategoryID, so data rows must go before their category.
Namespace AEDB
Friend Class clsGXAccountComparisonReportCategories

    '  Private variables to hold the property values

    Protected mstrRowID As String = String.Empty
    Protected mstrCategoryID As String = String.Empty
    Protected mstrMapID As String = String.Empty
    Protected mintSortOrder As Integer
    Protected mintColour As Integer
    Protected mstrDescription As String = String.Empty

    '  Constant variable to define the column lengths
    Friend Const mcintSortOrderMinValue As Integer = 1
    Friend Const mcintSortOrderMaxValue As Integer = 99999
    Friend Const mcintColourMinValue As Integer = System.Int32.MinValue
    Friend Const mcintColourMaxValue As Integer = System.Int32.MaxValue
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50

    '  Constant variable to define the column positions
    Friend Enum menmFields
        RowID = 1
        CategoryID
        MapID
        SortOrder
        Colour
        Description
    End Enum

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes an empty string and other values are trimmed, so the later length
            ' checks count only the trimmed text.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property CategoryID() As String
        Get
            Return mstrCategoryID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCategoryID = String.Empty
            Else
                mstrCategoryID = Value.Trim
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

    ''' <summary>
    ''' Stored as given; the 1 to 99999 range is enforced only when validation runs.
    ''' </summary>
    Public Property SortOrder() As Integer
        Get
            Return mintSortOrder
        End Get
        Set(ByVal Value As Integer)
            mintSortOrder = Value
        End Set
    End Property

    Public Property Colour() As Integer
        Get
            Return mintColour
        End Get
        Set(ByVal Value As Integer)
            mintColour = Value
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
    ''' Shared by IsValidForInsert and IsValidForUpdate. The checks run in a fixed order and the
    ''' first failure returns False, so each call records at most one error.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' An ID must be empty or exactly 36 characters, the length of a hyphenated GUID string. A
        ' 35-character value fails, and an empty value passes this check.
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If (Len(mstrCategoryID) <> 0) And (Len(mstrCategoryID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CategoryID, "CategoryID", "", "")
            Return False
        End If

        If (Len(mstrMapID) <> 0) And (Len(mstrMapID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.MapID, "MapID", "", "")
            Return False
        End If

        ' Unlike the other two IDs, MapID is required, and a non-empty value must also resolve to
        ' an existing map through GetMap.
        If mstrMapID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.MapID, "MapID", "", "")
            Return False
        Else
            If GetMap() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.MapID, "MapID", "", "")
                Return False
            End If
        End If

        ' Example: 0 or 100000 fails, and the limits 1 and 99999 are passed as the last two
        ' SetError arguments; 1 and 99999 themselves pass.
        If mintSortOrder < mcintSortOrderMinValue Or mintSortOrder > mcintSortOrderMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.SortOrder, "SortOrder", mcintSortOrderMinValue.ToString, mcintSortOrderMaxValue.ToString)
            Return False
        End If

        If mintColour < mcintColourMinValue Or mintColour > mcintColourMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Colour, "Colour", mcintColourMinValue.ToString, mcintColourMaxValue.ToString)
            Return False
        End If

        ' After trimming, a 51-character description fails as too long. A description of only
        ' spaces, trimmed to empty, fails the minimum length of 1 below.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Existence is checked first. Then any data row that references this category blocks the
    ''' delete, and the error names that table through mgrDbCommon.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXAccountComparisonReportCategories.Exists(mstrCategoryID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        If prvGXAccountComparisonReportData.CountByCategoryID(mstrCategoryID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.CategoryID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AccountComparisonReportData), "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetMap() As AEDB.clsGXAccountComparisonReportMaps

        ' An empty MapID returns Nothing without calling GetByKey.
        If mstrMapID = String.Empty Then Return Nothing

        Return prvGXAccountComparisonReportMaps.GetByKey(mstrMapID)

    End Function


    Public Function GetListKey() As String

        Return mstrCategoryID

    End Function

    Public Function Clone() As clsGXAccountComparisonReportCategories

        ' MemberwiseClone makes a shallow copy; every field is a String or a value type, so
        ' setting properties on the copy leaves the original unchanged.
        Return CType(MemberwiseClone(), clsGXAccountComparisonReportCategories)

    End Function


    ''' <summary>
    ''' Assigns the fields directly, so values are kept exactly as passed, without the Nothing
    ''' handling and trimming the setters apply. RowID and CategoryID stay empty.
    ''' </summary>
    Public Sub New(ByVal strMapID As String, ByVal intSortOrder As Integer, ByVal intColour As Integer, ByVal strDescription As String)
        mstrMapID = strMapID
        mintSortOrder = intSortOrder
        mintColour = intColour
        mstrDescription = strDescription
    End Sub

    Public Sub New()
        '  Nothing to do.
    End Sub


    ''' <summary>
    ''' Not part of menmFields and not checked by any validation method.
    ''' </summary>
    Private mdecGroupTotal As Decimal

    Public Property GroupTotal() As Decimal
        Get
            Return mdecGroupTotal
        End Get
        Set(ByVal Value As Decimal)
            mdecGroupTotal = Value
        End Set
    End Property

    ''' <summary>
    ''' Insert and update apply the same rules.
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
