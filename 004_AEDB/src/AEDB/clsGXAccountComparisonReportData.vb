' Holds one data row that links an account to a comparison-report category, and validates it for
' insert, update and delete. IsValidForInsertUpdateGen requires both CategoryID and AccountID and
' resolves them through GetCategory and GetAccount. It accepts only accounts whose class code
' occurs in "PDS". The category and account pair identifies a row, and both the delete check and
' GetListKey use it. Balance and Sort travel with the object but are not validated.
Namespace AEDB
Friend Class clsGXAccountComparisonReportData

    '  Private variables to hold the property values

    Protected mstrRowID As String = String.Empty
    Protected mstrCategoryID As String = String.Empty
    Protected mstrAccountID As String = String.Empty

    '  Constant variable to define the column positions
    Friend Enum menmFields
        RowID = 7
        CategoryID = 8
        AccountID = 9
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

    ''' <summary>
    ''' Stops at the first failing check after recording it through glbError; both foreign keys are
    ''' required and must resolve to existing records.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objTestAcct As AEDB.clsGXAccounts

        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If (Len(mstrCategoryID) <> 0) And (Len(mstrCategoryID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CategoryID, "CategoryID", "", "")
            Return False
        End If

        ' An empty CategoryID passes the GUID-length check above but is rejected here as a missing
        ' required key.
        If mstrCategoryID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.CategoryID, "CategoryID", "", "")
            Return False
        Else
            If GetCategory() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CategoryID, "CategoryID", "", "")
                Return False
            End If
        End If

        If (Len(mstrAccountID) <> 0) And (Len(mstrAccountID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        If mstrAccountID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccountID, "AccountID", "", "")
            Return False
        Else
            ' The account is fetched once and reused for both the existence check and the
            ' class-code check.
            objTestAcct = GetAccount()

            If objTestAcct Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If

            ' InStr returns the position of ClassCode within "PDS", or 0 when it is absent. A code
            ' of "D" gives 2 and passes; "X" gives 0 and fails.
            If InStr("PDS", objTestAcct.ClassCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If

        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' The record is looked up by the category and account pair, the same pair that makes up
        ' GetListKey.
        If Not prvGXAccountComparisonReportData.Exists(mstrCategoryID, mstrAccountID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetCategory() As AEDB.clsGXAccountComparisonReportCategories

        If mstrCategoryID = String.Empty Then Return Nothing

        Return prvGXAccountComparisonReportCategories.GetByKey(mstrCategoryID)

    End Function


    Public Function GetAccount() As AEDB.clsGXAccounts

        If mstrAccountID = String.Empty Then Return Nothing

        Return prvGXAccounts.GetByKey(mstrAccountID)

    End Function

    Public Function GetListKey() As String

        ' Joins the two IDs with a comma, so category A and account B give "A,B".
        Return mstrCategoryID & "," & mstrAccountID

    End Function

    Public Function Clone() As clsGXAccountComparisonReportData

        Return CType(MemberwiseClone(), clsGXAccountComparisonReportData)

    End Function


    ''' <summary>
    ''' Stores the IDs as passed, without the trimming the setters apply; RowID stays empty.
    ''' </summary>
    Public Sub New(ByVal strCategoryID As String, ByVal strAccountID As String)
        mstrCategoryID = strCategoryID
        mstrAccountID = strAccountID
    End Sub

    Public Sub New()
        '  Nothing to do.
    End Sub


    ''' <summary>
    ''' Balance and Sort are not in menmFields, and no validation method checks them.
    ''' </summary>
    Private mdecBalance As Decimal
    Private mintSort As Integer

    Public Property Balance() As Decimal
        Get
            Return mdecBalance
        End Get
        Set(ByVal Value As Decimal)
            mdecBalance = Value
        End Set
    End Property

    Public Property Sort() As Integer
        Get
            Return mintSort
        End Get
        Set(ByVal Value As Integer)
            mintSort = Value
        End Set
    End Property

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
