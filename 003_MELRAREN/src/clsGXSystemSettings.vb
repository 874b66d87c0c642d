''' <summary>
''' Holds one system-settings record in memory, normalises its text fields as they are assigned, and
''' decides whether the record may be inserted, updated or deleted. Every string setter trims its
''' input and turns Nothing into an empty string. The two nullable date properties read and write
''' the same fields as the plain Date properties, mapping Nothing to and from
''' glbConstants.cndtEmptyDate. IsValidForInsert and IsValidForUpdate run the field checks in
''' IsValidForInsertUpdateGen first, and run the fiscal-year check in UserCheck only if those pass.
''' Each failed field check records its reason through glbError.SetError before returning False, and
''' ApplicationMode derives the running mode from IsAccountantCopy and DividerDate.
''' </summary>
Friend Class clsGXSystemSettings
#Region " Members"
    ''' <summary>
    ''' The three ID fields start empty, and validation accepts each of them either empty or exactly
    ''' 36 characters long.
    ''' </summary>
    Protected mstrRowID As String
    Protected mstrSystemSettingID As String
    Protected mstrDatabaseID As String
    Protected mintVersionNumber As Integer
    ''' <summary>
    ''' Like mdtmDividerDate, this field uses glbConstants.cndtEmptyDate as its "no value" marker,
    ''' which the nullable property, the validation and ApplicationMode all compare against.
    ''' </summary>
    Protected mdtmLastBackedUpTime As Date
    Protected mstrLastBackedUpLocation As String
    Protected mblnIsSample As Boolean
    Protected mstrAccountantNotes As String
    Protected mdtmDividerDate As Date
    Protected mblnIsBetaVersion As Boolean
    Protected mblnIsAccountantCopy As Boolean
    Protected mstrAccountantCopyID As String
#End Region
#Region " Constants"
    ''' <summary>
    ''' These are inclusive bounds, so a VersionNumber of 0 or 99999999 passes validation and
    ''' 100000000 fails with NumericValueInvalid.
    ''' </summary>
    Friend Const mcintVersionNumberMinValue As Integer = 0
    Friend Const mcintVersionNumberMaxValue As Integer = 99999999
    Friend Const mcintLastBackedUpLocationMinLength As Integer = 0
    ''' <summary>
    ''' This is the upper bound on the trimmed location length, so a 301-character location fails
    ''' with StringTooLargeForField.
    ''' </summary>
    Friend Const mcintLastBackedUpLocationMaxLength As Integer = 300
    Friend Const mcintAccountantCopyIDMinLength As Integer = 0
    ''' <summary>
    ''' This value is also used as the exact length required of a non-empty RowID, SystemSettingID
    ''' and DatabaseID.
    ''' </summary>
    Friend Const mcintAccountantCopyIDMaxLength As Integer = 36
#End Region
#Region " Properties"
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get

        Set(Value As String)
            ' Nothing becomes an empty string and any other value is trimmed, so "  abc " is
            ' stored as "abc". Every string property of this class follows the same rule, so the
            ' Len checks in validation measure trimmed text.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property SystemSettingID() As String
        Get
            Return mstrSystemSettingID
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrSystemSettingID = String.Empty
            Else
                mstrSystemSettingID = Value.Trim
            End If
        End Set
    End Property

    Public Property DatabaseID() As String
        Get
            Return mstrDatabaseID
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrDatabaseID = String.Empty
            Else
                mstrDatabaseID = Value.Trim
            End If
        End Set
    End Property

    Public Property VersionNumber() As Integer
        Get
            Return mintVersionNumber
        End Get

        Set(Value As Integer)
            ' The value is stored without a range check; the range is enforced only by
            ' IsValidForInsertUpdateGen.
            mintVersionNumber = Value
        End Set
    End Property
    Public Property LastBackedUpTime() As Date
        Get
            Return mdtmLastBackedUpTime
        End Get

        Set(Value As Date)
            mdtmLastBackedUpTime = Value
        End Set
    End Property

    ''' <summary>
    ''' This is a nullable view over the same field as LastBackedUpTime: the empty-date marker reads
    ''' as Nothing, and assigning Nothing writes the marker back, so setting it to Nothing makes
    ''' LastBackedUpTime equal glbConstants.cndtEmptyDate.
    ''' </summary>
    Public Property LastBackedUpTimeNullable() As Date?
        Get
            If mdtmLastBackedUpTime <> glbConstants.cndtEmptyDate Then
                Return mdtmLastBackedUpTime
            Else
                Return Nothing
            End If
        End Get

        Set(Value As Date?)
            If Value.HasValue Then
                mdtmLastBackedUpTime = CDate(Value)
            Else
                mdtmLastBackedUpTime = glbConstants.cndtEmptyDate
            End If
        End Set
    End Property

    Public Property LastBackedUpLocation() As String
        Get
            Return mstrLastBackedUpLocation
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrLastBackedUpLocation = String.Empty
            Else
                mstrLastBackedUpLocation = Value.Trim
            End If
        End Set
    End Property

    Public Property IsSample() As Boolean
        Get
            Return mblnIsSample
        End Get

        Set(Value As Boolean)
            mblnIsSample = Value
        End Set
    End Property

    Public Property AccountantNotes() As String
        Get
            Return mstrAccountantNotes
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrAccountantNotes = String.Empty
            Else
                mstrAccountantNotes = Value.Trim
            End If
        End Set
    End Property
    Public Property DividerDate() As Date
        Get
            Return mdtmDividerDate
        End Get

        Set(Value As Date)
            mdtmDividerDate = Value
        End Set
    End Property

    ''' <summary>
    ''' This applies the same Nothing-to-marker mapping as LastBackedUpTimeNullable, but to
    ''' DividerDate.
    ''' </summary>
    Public Property DividerDateNullable() As Date?
        Get
            If mdtmDividerDate <> glbConstants.cndtEmptyDate Then
                Return mdtmDividerDate
            Else
                Return Nothing
            End If
        End Get

        Set(Value As Date?)
            If Value.HasValue Then
                mdtmDividerDate = CDate(Value)
            Else
                mdtmDividerDate = glbConstants.cndtEmptyDate
            End If
        End Set
    End Property

    Public Property IsBetaVersion() As Boolean
        Get
            Return mblnIsBetaVersion
        End Get

        Set(Value As Boolean)
            mblnIsBetaVersion = Value
        End Set
    End Property

    Public Property IsAccountantCopy() As Boolean
        Get
            Return mblnIsAccountantCopy
        End Get

        Set(Value As Boolean)
            mblnIsAccountantCopy = Value
        End Set
    End Property

    Public Property AccountantCopyID() As String
        Get
            Return mstrAccountantCopyID
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrAccountantCopyID = String.Empty
            Else
                mstrAccountantCopyID = Value.Trim
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The fields are checked in a fixed order and the method stops at the first failure, so only
    ''' one error is recorded per call. For example, a RowID of "abc" (length 3) fails on the first
    ''' branch even if VersionNumber is also out of range. The method returns True only when no
    ''' branch fires.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' An empty ID passes, but a non-empty one must be exactly 36 characters, the value of
        ' mcintAccountantCopyIDMaxLength. A 35- or 37-character value therefore fails with
        ' GuidValueInvalid.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> mcintAccountantCopyIDMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False

        ElseIf Len(mstrSystemSettingID) <> 0 And Len(mstrSystemSettingID) <> mcintAccountantCopyIDMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.SystemSettingID, "SystemSettingID", "", "")
            Return False

        ElseIf Len(mstrDatabaseID) <> 0 And Len(mstrDatabaseID) <> mcintAccountantCopyIDMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.DatabaseID, "DatabaseID", "", "")
            Return False

        ElseIf mintVersionNumber < mcintVersionNumberMinValue Or mintVersionNumber > mcintVersionNumberMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.VersionNumber, "VersionNumber", mcintVersionNumberMinValue.ToString, mcintVersionNumberMaxValue.ToString)
            Return False

        ElseIf mdtmLastBackedUpTime <> glbConstants.cndtEmptyDate AndAlso mdtmLastBackedUpTime < #1/1/1900# Then
            glbError.SetError(-336118012, menmFields.LastBackedUpTime, "LastBackedUpTime", "", "")
            Return False

        ElseIf Len(mstrLastBackedUpLocation) > mcintLastBackedUpLocationMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.LastBackedUpLocation, "LastBackedUpLocation", "", "")
            Return False

        ElseIf Len(mstrLastBackedUpLocation) < mcintLastBackedUpLocationMinLength Then
            'Field LastBackedUpLocation cannot be empty.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.LastBackedUpLocation, "LastBackedUpLocation", "", "")
            Return False

        ElseIf mdtmDividerDate <> glbConstants.cndtEmptyDate AndAlso mdtmDividerDate < #1/1/1900# Then
            glbError.SetError(-336118012, menmFields.DividerDate, "DividerDate", "", "")
            Return False

        ElseIf Len(mstrAccountantCopyID) > mcintAccountantCopyIDMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.AccountantCopyID, "AccountantCopyID", "", "")
            Return False

        ElseIf Len(mstrAccountantCopyID) < mcintAccountantCopyIDMinLength Then
            'Field AccountantCopyID cannot be empty.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.AccountantCopyID, "AccountantCopyID", "", "")
            Return False

        End If

        Return True

    End Function

    ''' <summary>
    ''' Deletion is allowed only when prvGXSystemSettings.Exists reports a record for this
    ''' SystemSettingID; no other condition is checked.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXSystemSettings.Exists(mstrSystemSettingID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The list key is SystemSettingID, not RowID, which matches the key that IsValidForDeleteGen
    ''' looks up.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrSystemSettingID
    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Every field here is a String, Integer, Date or
    ''' Boolean, so assigning through the copy's properties leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As clsGXSystemSettings

        Return CType(MemberwiseClone(), clsGXSystemSettings)

    End Function

    ''' <summary>
    ''' The arguments are stored directly in the fields, bypassing the property setters. Strings are
    ''' therefore not trimmed, and a Nothing argument stays Nothing instead of becoming an empty
    ''' string. The three ID fields start empty.
    ''' </summary>
    Public Sub New( _
    ByVal intVersionNumber As Integer, _
    ByVal dtmLastBackedUpTime As Date, _
    ByVal strLastBackedUpLocation As String, _
    ByVal blnIsSample As Boolean, _
    ByVal strAccountantNotes As String, _
    ByVal dtmDividerDate As Date, _
    ByVal blnIsBetaVersion As Boolean, _
    ByVal blnIsAccountantCopy As Boolean, _
    ByVal strAccountantCopyID As String)

        ' For every field that has a constructor parameter, these defaults are overwritten below;
        ' only the three ID fields keep them.
        mstrRowID = String.Empty
        'RowID is automatically set in prvGXSystemSettings.Insert().
        mstrSystemSettingID = String.Empty
        'SystemSettingID is automatically set in prvGXSystemSettings.Insert().
        mstrDatabaseID = String.Empty
        'DatabaseID is automatically set in prvGXSystemSettings.Insert().
        mdtmLastBackedUpTime = Nothing
        mstrLastBackedUpLocation = String.Empty
        mstrAccountantNotes = String.Empty
        mdtmDividerDate = Nothing
        mstrAccountantCopyID = String.Empty

        mintVersionNumber = intVersionNumber
        mdtmLastBackedUpTime = dtmLastBackedUpTime
        mstrLastBackedUpLocation = strLastBackedUpLocation
        mblnIsSample = blnIsSample
        mstrAccountantNotes = strAccountantNotes
        mdtmDividerDate = dtmDividerDate
        mblnIsBetaVersion = blnIsBetaVersion
        mblnIsAccountantCopy = blnIsAccountantCopy
        mstrAccountantCopyID = strAccountantCopyID

    End Sub
    ''' <summary>
    ''' VersionNumber stays 0 and the Boolean flags stay False. The dates are set to Nothing, which
    ''' for a Date is its default value: midnight on 1 January of year 1.
    ''' </summary>
    Public Sub New()

        mstrRowID = String.Empty
        'RowID is automatically set in prvGXSystemSettings.Insert().
        mstrSystemSettingID = String.Empty
        mstrDatabaseID = String.Empty
        mdtmLastBackedUpTime = Nothing
        mstrLastBackedUpLocation = String.Empty
        mstrAccountantNotes = String.Empty
        mdtmDividerDate = Nothing
        mstrAccountantCopyID = String.Empty

    End Sub

    ''' <summary>
    ''' The checks are made in priority order. An accountant copy reports Accountant whatever its
    ''' DividerDate; otherwise the mode depends only on whether DividerDate equals the empty-date
    ''' marker. For example, IsAccountantCopy = False with a DividerDate set gives
    ''' ClientDividingDateIsSet.
    ''' </summary>
    Public ReadOnly Property ApplicationMode As mgrGXStatic.genmApplicationMode
        Get
            If IsAccountantCopy Then
                Return mgrGXStatic.genmApplicationMode.Accountant
            ElseIf DividerDate = glbConstants.cndtEmptyDate Then
                Return mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
            Else
                Return mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
            End If
        End Get
    End Property

    ''' <summary>
    ''' Field checks run first and UserCheck only if they pass, so a record with a bad field never
    ''' reaches the fiscal-year lookup.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        ElseIf Not UserCheck() Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' This applies exactly the same checks, in the same order, as IsValidForInsert.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        ElseIf Not UserCheck() Then
            Return False
        End If

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' An unset DividerDate passes. A set one must be accepted by
    ''' mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear. This method returns False
    ''' without calling glbError.SetError itself.
    ''' </summary>
    Private Function UserCheck() As Boolean

        If DividerDate <> glbConstants.cndtEmptyDate AndAlso Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(DividerDate, True) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' These field identifiers are passed to glbError.SetError. The values run consecutively from
    ''' 673, so SystemSettingID is 674 and AccountantCopyID is 684.
    ''' </summary>
    Friend Enum menmFields
        RowID = 673
        SystemSettingID
        DatabaseID
        VersionNumber
        LastBackedUpTime
        LastBackedUpLocation
        IsSample
        AccountantNotes
        DividerDate
        IsBetaVersion
        IsAccountantCopy
        AccountantCopyID
    End Enum

End Class
