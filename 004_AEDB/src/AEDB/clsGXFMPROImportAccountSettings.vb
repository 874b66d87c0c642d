Namespace AEDB
Partial Friend Class clsGXFMPROImportAccountSettings

    Protected mstrRowID As String = String.Empty
    Protected mstrFMPRODatabaseID As String = String.Empty
    Protected mstrFMPROCropID As String = String.Empty
    ''' <summary>
    ''' Unlike the other string fields, this one starts as Nothing rather than an empty string until
    ''' a setter or constructor assigns it.
    ''' </summary>
    Protected mstrAnalystRecordType As String
    Protected mstrAccountID As String = String.Empty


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

    Public Property FMPRODatabaseID() As String
        Get
            Return mstrFMPRODatabaseID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFMPRODatabaseID = String.Empty
            Else
                mstrFMPRODatabaseID = Value.Trim
            End If
        End Set
    End Property

    Public Property FMPROCropID() As String
        Get
            Return mstrFMPROCropID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFMPROCropID = String.Empty
            Else
                mstrFMPROCropID = Value.Trim
            End If
        End Set
    End Property

    Public Property AnalystRecordType() As String
        Get
            Return mstrAnalystRecordType
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAnalystRecordType = String.Empty
            Else
                mstrAnalystRecordType = Value.Trim
            End If
        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = Value.Trim
            End If
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objTarget As clsGXAccounts

        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            Call glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If Len(mstrFMPRODatabaseID) <> 0 And Len(mstrFMPRODatabaseID) <> 36 Then
            Call glbError.SetError(4754, menmFields.FMPRODatabaseID, "FMPRODatabaseID", "", "")
            Return False
        End If

        If Len(mstrFMPROCropID) <> 0 And Len(mstrFMPROCropID) <> 36 Then
            Call glbError.SetError(4754, menmFields.FMPROCropID, "FMPROCropID", "", "")
            Return False
        End If

        ' The record type must appear in the FMPRORecordType static list held by mgrGXStatic;
        ' otherwise error 3029 is reported.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.FMPRORecordType, mstrAnalystRecordType) Then
            Call glbError.SetError(3029, menmFields.AnalystRecordType, "AnalystRecordType", "", "")
            Return False
        End If

        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            Call glbError.SetError(4754, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        If mstrAccountID = String.Empty Then
            Call glbError.SetError(3033, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        ' The emptiness test just before this ensures GetAccount performs a real lookup and does
        ' not return Nothing without querying.
        objTarget = GetAccount()
        If objTarget Is Nothing Then
            Call glbError.SetError(3018, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        ' The account's TypeCode is searched for in "IV". "V" gives 2 and passes, while "E" gives
        ' 0 and fails with 4765.
        If InStr("IV", objTarget.TypeCode) = 0 Then
            Call glbError.SetError(4765, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        If Not (objTarget.IsPostable) Then
            Call glbError.SetError(4764, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If


        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' The existence test uses the same three values that make up the list key, not RowID or
        ' AccountID.
        If Not prvGXFMPROImportAccountSettings.Exists(mstrFMPRODatabaseID, mstrFMPROCropID, mstrAnalystRecordType) Then
            Call glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetAccount() As clsGXAccounts

        If mstrAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrAccountID)
        End If

    End Function

    Public Function GetListKey() As String

        ' For database D, crop C and type T this yields "D,C,T".
        Return mstrFMPRODatabaseID & "," & mstrFMPROCropID & "," & mstrAnalystRecordType

    End Function

    Public Function Clone() As clsGXFMPROImportAccountSettings
        Return DirectCast(Me.MemberwiseClone, clsGXFMPROImportAccountSettings)
    End Function

    Friend Enum menmFields As Integer
        RowID = 362
        FMPRODatabaseID = 363
        FMPROCropID = 364
        AnalystRecordType = 365
        AccountID = 366
    End Enum

End Class
End Namespace
