''' <summary>
''' Holds one report column setting, meaning a column's visibility and display position for a report
''' type, and checks it before it is inserted, updated or deleted. The string setters turn Nothing
''' into an empty string and trim the value. The four-argument constructor assigns the report type,
''' column name, visibility and index directly and leaves both ID strings empty. Insert and update
''' both run IsValidForInsertUpdateGen, which reports only the first failing field through SetError.
''' Delete asks prvGXReportColumnSettings whether ReportColumnSettingID exists.
''' </summary>
Friend Class clsGXReportColumnSettings

    Protected mstrRowID As String = String.Empty
    Protected mstrReportColumnSettingID As String = String.Empty
    Protected mintReportType As Integer
    Protected mstrColumnName As String = String.Empty
    Protected mblnIsVisible As Boolean
    Protected mintVisibleIndex As Integer

    ''' <summary>
    ''' Field identifiers given to SetError to tell which property failed.
    ''' </summary>
    Friend Enum menmFields

        RowID = 635
        ReportColumnSettingID = 636
        ReportType = 637
        ColumnName = 638
        IsVisible = 639
        VisibleIndex = 640

    End Enum

    Public Property RowID As String
        Get
            Return mstrRowID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim
            End If
        End Set
    End Property

    Public Property ReportColumnSettingID As String
        Get
            Return mstrReportColumnSettingID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrReportColumnSettingID = String.Empty
            Else
                mstrReportColumnSettingID = value.Trim
            End If
        End Set
    End Property

    Public Property ReportType As Integer
        Get
            Return mintReportType
        End Get

        Set(value As Integer)
            mintReportType = value
        End Set
    End Property

    Friend Const mcintColumnNameMinLength As Integer = 1
    Friend Const mcintColumnNameMaxLength As Integer = 50
    Public Property ColumnName As String
        Get
            Return mstrColumnName
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrColumnName = String.Empty
            Else
                mstrColumnName = value.Trim
            End If
        End Set
    End Property

    Public Property IsVisible As Boolean
        Get
            Return mblnIsVisible
        End Get

        Set(value As Boolean)
            mblnIsVisible = value
        End Set
    End Property

    ''' <summary>
    ''' Inclusive bounds for VisibleIndex; the range check passes both to SetError as strings
    ''' alongside the field.
    ''' </summary>
    Friend Const mcintVisibleIndexMinValue As Integer = 0
    Friend Const mcintVisibleIndexMaxValue As Integer = 99999999
    Public Property VisibleIndex As Integer
        Get
            Return mintVisibleIndex
        End Get

        Set(value As Integer)
            mintVisibleIndex = value
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean


        ' An ID is accepted when it is empty or exactly 36 characters long, so a 35-character
        ' value fails while an empty one moves on to the next check.
        If (Len(mstrRowID) <> 0 And (Len(mstrRowID) <> 36)) Then
            SetError(-1175107497, menmFields.RowID, "RowID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Len(mstrReportColumnSettingID) <> 0 And (Len(mstrReportColumnSettingID) <> 36)) Then
            SetError(-1175107497, menmFields.ReportColumnSettingID, "ReportColumnSettingID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.Report, mintReportType)) Then
            SetError(-1443298289, menmFields.ReportType, "ReportType", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrColumnName) > mcintColumnNameMaxLength Then

            SetError(1183093767, menmFields.ColumnName, "ColumnName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrColumnName) < mcintColumnNameMinLength Then

            SetError(-474765871, menmFields.ColumnName, "ColumnName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (mintVisibleIndex < mcintVisibleIndexMinValue Or mintVisibleIndex > mcintVisibleIndexMaxValue) Then

            SetError(-272612277, menmFields.VisibleIndex, "VisibleIndex", mcintVisibleIndexMinValue.ToString, mcintVisibleIndexMaxValue.ToString)

            IsValidForInsertUpdateGen = False
        Else
            Return True
        End If

    End Function

    Protected Function IsValidForDeleteGen() As Boolean


        If (Not prvGXReportColumnSettings.Exists(mstrReportColumnSettingID)) Then
            SetError(-1498521962, "", "", "")
            IsValidForDeleteGen = False
        Else


            Return True
        End If



    End Function

    ''' <summary>
    ''' The list key is ReportColumnSettingID, which the four-argument constructor never sets, so a
    ''' newly constructed object returns an empty key until that ID is assigned.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrReportColumnSettingID
    End Function

    ''' <summary>
    ''' MemberwiseClone copies each field; every field is a string, an integer or a Boolean, so
    ''' setting the copy's properties leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As clsGXReportColumnSettings
        Return CType(Me.MemberwiseClone, clsGXReportColumnSettings)
    End Function

    Public Sub New(
        ByVal intReportType As Integer,
        ByVal strColumnName As String,
        ByVal blnIsVisible As Boolean,
        ByVal intVisibleIndex As Integer)

        mintReportType = intReportType
        mstrColumnName = strColumnName
        mblnIsVisible = blnIsVisible
        mintVisibleIndex = intVisibleIndex

    End Sub

    Public Sub New()

    End Sub

    Public Function IsValidForInsert() As Boolean


        If (Not IsValidForInsertUpdateGen()) Then
            Return False
        End If



        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean


        If (Not IsValidForInsertUpdateGen()) Then
            Return False
        End If



        Return True
    End Function

    Public Function IsValidForDelete() As Boolean


        If (Not IsValidForDeleteGen()) Then
            Return False
        End If


        Return True

    End Function


End Class
