''' <summary>
''' Links one account to a report filter. The filter and account ID pair is used as the key for
''' lookup and deletion.
''' </summary>
Friend Class clsGXReportFilterAccounts

    Protected mstrRowID As String = String.Empty
    Protected mintReportFilter As Integer
    Protected mstrAccountID As String = String.Empty

    ''' <summary>
    ''' Field codes passed to SetError so that an error names the property that failed.
    ''' </summary>
    Friend Enum menmFields

        RowID = 641
        ReportFilter = 642
        AccountID = 643

    End Enum

    ''' <summary>
    ''' The setter turns Nothing into an empty string and trims whitespace, so the length checks in
    ''' IsValidForInsertUpdateGen see the trimmed value.
    ''' </summary>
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

    Public Property ReportFilter As Integer
        Get
            Return mintReportFilter
        End Get

        Set(value As Integer)
            mintReportFilter = value
        End Set
    End Property

    Public Property AccountID As String
        Get
            Return mstrAccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, which records one error through
    ''' SetError and returns False. The account lookup runs only after every field check has passed.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean


        ' An empty RowID passes. Any other value must be exactly 36 characters, so a 10-character
        ' value fails.
        If (Len(mstrRowID) <> 0 And (Len(mstrRowID) <> 36)) Then
            SetError(-1175107497, menmFields.RowID, "RowID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.AccountListType, mintReportFilter)) Then
            SetError(-1443298289, menmFields.ReportFilter, "ReportFilter", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Len(mstrAccountID) <> 0 And (Len(mstrAccountID) <> 36)) Then
            SetError(-1175107497, menmFields.AccountID, "AccountID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf mstrAccountID = String.Empty Then
            SetError(1067296858, menmFields.AccountID, "AccountID", "", "")
            IsValidForInsertUpdateGen = False
        Else

            ' This point is reached only with a 36-character ID, so the lookup always has a key.
            Dim objAccounts As clsGXAccounts = GetAccount()
            If objAccounts Is Nothing Then
                SetError(888933933, menmFields.AccountID, "AccountID", "", "")
                IsValidForInsertUpdateGen = False
            ElseIf InStr("PDS", objAccounts.ClassCode) = 0 Then
                SetError(7373719, menmFields.AccountID, "AccountID", "", "")
                IsValidForInsertUpdateGen = False
            Else
                Return True
            End If

        End If

    End Function

    Protected Function IsValidForDeleteGen() As Boolean


        ' Delete needs the filter and account pair to exist; RowID is not used.
        If (Not prvGXReportFilterAccounts.Exists(mintReportFilter, mstrAccountID)) Then
            ' This error call passes no field code, unlike the insert and update errors.
            SetError(-1498521962, "", "", "")
            IsValidForDeleteGen = False
        Else


            Return True
        End If



    End Function


    ''' <summary>
    ''' Looks up the account by its ID through prvGXAccounts.GetByKey. The validation above depends
    ''' on this result.
    ''' </summary>
    Public Function GetAccount() As clsGXAccounts
        ' An empty ID returns Nothing without calling the provider.
        If mstrAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrAccountID)
        End If
    End Function

    Public Function GetListKey() As String
        ' Filter 3 gives "3," followed by the account ID; the comma keeps the number and the ID
        ' apart.
        Return CStr(mintReportFilter) & "," & mstrAccountID
    End Function

    Public Function Clone() As clsGXReportFilterAccounts
        ' The fields are strings and an integer, so changing a property on the copy does not
        ' change the original.
        Return CType(Me.MemberwiseClone, clsGXReportFilterAccounts)
    End Function

    Public Sub New(
                    ByVal intReportFilter As Integer,
                    ByVal strAccountID As String)

        mintReportFilter = intReportFilter
        ' These assignments skip the property setters, so the account ID is stored without
        ' trimming and without turning Nothing into an empty string.
        mstrAccountID = strAccountID

    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Insert and update share IsValidForInsertUpdateGen, so they follow the same rules.
    ''' </summary>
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
