''' <summary>
''' Holds one repair-log record, keyed by an integer tracking number, and checks it before it is
''' written or removed. The property setters turn Nothing into an empty string and trim text, but
''' the four-argument constructor stores its arguments as given. Insert and update share one field
''' check, IsValidForInsertUpdateGen, which stops at the first failing field and reports it through
''' SetError. Delete only asks prvGXRepairLog whether the tracking number exists.
''' </summary>
Friend Class clsGXRepairLog

    Protected mintTrackingNumber As Integer
    Protected mstrRepairedBy As String = String.Empty
    ''' <summary>
    ''' Nothing gives DateTime's minimum value, which is below the lower bound tested in
    ''' IsValidForInsertUpdateGen, so a record whose date is never set fails validation.
    ''' </summary>
    Protected mdtmRepairedDate As DateTime = Nothing
    Protected mstrNotes As String = String.Empty

    ''' <summary>
    ''' Field identifiers passed to SetError so the reported error points at the failing property.
    ''' </summary>
    Friend Enum menmFields

        TrackingNumber = 631
        RepairedBy = 632
        RepairedDate = 633
        Notes = 634

    End Enum

    Public Property TrackingNumber As Integer
        Get
            Return mintTrackingNumber
        End Get

        Set(value As Integer)
            mintTrackingNumber = value
        End Set
    End Property

    Friend Const mcintRepairedByMinLength As Integer = 1
    Friend Const mcintRepairedByMaxLength As Integer = 50
    Public Property RepairedBy As String
        Get
            Return mstrRepairedBy
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrRepairedBy = String.Empty
            Else
                ' Trimming happens before storage, so "  Bob  " is kept as "Bob" and its length of
                ' 3 is what the 1 to 50 check sees; an all-blank value becomes empty and fails the
                ' minimum.
                mstrRepairedBy = value.Trim
            End If
        End Set
    End Property

    Public Property RepairedDate As DateTime
        Get
            Return mdtmRepairedDate
        End Get

        Set(value As DateTime)
            mdtmRepairedDate = value
        End Set
    End Property

    Friend Const mcintNotesMinLength As Integer = 1
    Friend Const mcintNotesMaxLength As Integer = 500
    Public Property Notes As String
        Get
            Return mstrNotes
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrNotes = String.Empty
            Else
                mstrNotes = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is reported, so a record with an
    ''' empty RepairedBy and an overlong Notes reports only RepairedBy; on failure False is assigned
    ''' to the function name and returned when execution reaches End Function.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean


        If Len(mstrRepairedBy) > mcintRepairedByMaxLength Then
            SetError(1183093767, menmFields.RepairedBy, "RepairedBy", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrRepairedBy) < mcintRepairedByMinLength Then
            SetError(-474765871, menmFields.RepairedBy, "RepairedBy", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf mdtmRepairedDate < #1/1/1900# Then
            SetError(-336118012, menmFields.RepairedDate, "RepairedDate", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrNotes) > mcintNotesMaxLength Then
            SetError(1183093767, menmFields.Notes, "Notes", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrNotes) < mcintNotesMinLength Then
            SetError(-474765871, menmFields.Notes, "Notes", "", "")
            IsValidForInsertUpdateGen = False
        Else


            Return True
        End If

    End Function

    Protected Function IsValidForDeleteGen() As Boolean


        If (Not prvGXRepairLog.Exists(mintTrackingNumber)) Then
            SetError(-1498521962, "", "", "")
            IsValidForDeleteGen = False
        Else


            Return True
        End If



    End Function

    Public Function GetListKey() As String
        Return CStr(mintTrackingNumber)
    End Function

    Public Function Clone() As clsGXRepairLog
        Return CType(Me.MemberwiseClone, clsGXRepairLog)
    End Function

    ''' <summary>
    ''' Arguments go straight into the fields and skip the setters, so strings keep any surrounding
    ''' spaces and a Nothing string stays Nothing, which Len counts as length 0.
    ''' </summary>
    Public Sub New(
                    ByVal intTrackingNumber As Integer,
                    ByVal strRepairedBy As String,
                    ByVal dtmRepairedDate As DateTime,
                    ByVal strNotes As String)

        mintTrackingNumber = intTrackingNumber
        mstrRepairedBy = strRepairedBy
        mdtmRepairedDate = dtmRepairedDate
        mstrNotes = strNotes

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
