''' <summary>
''' Represents one T1163 code record, a numbered description tied to a report section and an account
''' type, and exposes it to GARDENIA pickers through IAEPickerData. String setters trim their input
''' and turn Nothing into an empty string. Insert and update share one path:
''' IsValidForInsertUpdateGen checks each field and then checks Code uniqueness through
''' prvGXT1163Codes.GetByCode. IsValidForInsert then rewrites some of the resulting glbError
''' entries, and UserCheck compares AccountType against accounts already linked to this code.
''' Deletion requires that the record exists and that no account refers to it.
''' </summary>
Friend Class clsGXT1163Codes
    Implements GARDENIA.IAEPickerData
#Region " Members"
    Protected mstrRowID As String
    ''' <summary>
    ''' This ID is empty after construction. It serves as the picker list key and as the reference
    ''' counted by prvGXAccounts on delete and by mgrGXAccounts in UserCheck.
    ''' </summary>
    Protected mstrT1163CodeID As String
    Protected mintCode As Integer
    Protected mstrDescription As String
    Protected mstrReportSection As String
    Protected mstrAccountType As String
    Protected mblnShowOnAgriStabilitySupplementary As Boolean
#End Region
#Region " Constants"
    ''' <summary>
    ''' The Code range is inclusive, so 0 fails validation even though it is the value a new object
    ''' starts with.
    ''' </summary>
    Friend Const mcintCodeMinValue As Integer = 1
    Friend Const mcintCodeMaxValue As Integer = 99999999
    ''' <summary>
    ''' Description must be 1 to 500 characters after trimming, so an all-space description trims to
    ''' empty and fails.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 500
#End Region
#Region " Properties"
    Public Property RowID() As String Implements GARDENIA.IAEPickerData.RowID
        Get
            Return mstrRowID
        End Get

        Set(Value As String)
            ' Nothing is stored as an empty string and any other value is trimmed; every string
            ' property of this class follows the same rule.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property T1163CodeID() As String
        Get
            Return mstrT1163CodeID
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrT1163CodeID = String.Empty
            Else
                mstrT1163CodeID = Value.Trim
            End If
        End Set
    End Property

    Public Property Code() As Integer
        Get
            Return mintCode
        End Get

        Set(Value As Integer)
            mintCode = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = Value.Trim
            End If
        End Set
    End Property

    Public Property ReportSection() As String
        Get
            Return mstrReportSection
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrReportSection = String.Empty
            Else
                mstrReportSection = Value.Trim
            End If
        End Set
    End Property

    Public Property AccountType() As String
        Get
            Return mstrAccountType
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrAccountType = String.Empty
            Else
                mstrAccountType = Value.Trim
            End If
        End Set
    End Property
    
    Public Property ShowOnAgriStabilitySupplementary() As Boolean
        Get
            Return mblnShowOnAgriStabilitySupplementary
        End Get

        Set(Value As Boolean)
            mblnShowOnAgriStabilitySupplementary = Value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' The method stops at the first failing field check, and the Code uniqueness lookup runs only
    ''' after every field check has passed.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim udtAccountsAccountExisting As clsGXT1163Codes = Nothing

        ' A non-empty ID must be exactly 36 characters long; an empty one passes.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False

        ElseIf Len(mstrT1163CodeID) <> 0 And Len(mstrT1163CodeID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.T1163CodeID, "T1163CodeID", "", "")
            Return False

        ElseIf mintCode < mcintCodeMinValue Or mintCode > mcintCodeMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Code, "Code", mcintCodeMinValue.ToString, mcintCodeMaxValue.ToString)
            Return False

        ElseIf Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return False

        ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
            'Field Description cannot be empty.
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return False

        ElseIf Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T1163SectionEdit, mstrReportSection) Then
            'mstrReportSection is not a valid SList english string
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, CInt(menmFields.ReportSection), "ReportSection", "", "")
            Return False

        ElseIf Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T1163AccountType, mstrAccountType) Then
            'mstrAccountType is not a valid SList english string
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, CInt(menmFields.AccountType), "AccountType", "", "")
            Return False

        End If

        'check if Code is in existing use by another record.
        udtAccountsAccountExisting = prvGXT1163Codes.GetByCode(mintCode)
        ' A record found by Code is tolerated only when its RowID equals this object's RowID. For
        ' example, saving a new object (empty RowID) with Code 9600 fails if a stored record with
        ' a 36-character RowID already holds 9600. Re-saving that stored record passes, because
        ' the RowIDs match.
        If Not udtAccountsAccountExisting Is Nothing Then
            If udtAccountsAccountExisting.RowID <> mstrRowID Then
                glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.Code, "Code", "", "")
                Return False
            End If
        End If

        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        'Can only delete if record exists.
        If Not prvGXT1163Codes.Exists(mstrT1163CodeID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False

        ElseIf prvGXAccounts.CountByT1163CodeID(mstrT1163CodeID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, _
            menmFields.T1163CodeID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts), "", "")
            Return False

        End If

        Return True
    End Function

    ''' <summary>
    ''' The picker list key is T1163CodeID, not Code.
    ''' </summary>
    Public Function GetListKey() As String Implements GARDENIA.IAEPickerData.GetListKey
        Return mstrT1163CodeID
    End Function

    ''' <summary>
    ''' This is a shallow copy, but every field is a String, Integer or Boolean, so reassigning
    ''' properties on the copy does not affect the original.
    ''' </summary>
    Public Function Clone() As clsGXT1163Codes

        Return CType(MemberwiseClone(), clsGXT1163Codes)

    End Function

    ''' <summary>
    ''' The arguments are stored without trimming or Nothing handling, and RowID and T1163CodeID
    ''' start empty.
    ''' </summary>
    Public Sub New( _
    ByVal intCode As Integer, _
    ByVal strDescription As String, _
    ByVal strReportSection As String, _
    ByVal strAccountType As String, _
    ByVal blnShowOnAgriStabilitySupplementary As Boolean)

        mstrRowID = String.Empty

        mstrT1163CodeID = String.Empty

        mstrDescription = String.Empty

        mintCode = intCode
        mstrDescription = strDescription
        mstrReportSection = strReportSection
        mstrAccountType = strAccountType
        mblnShowOnAgriStabilitySupplementary = blnShowOnAgriStabilitySupplementary

    End Sub

    ''' <summary>
    ''' ReportSection and AccountType are not assigned here and stay Nothing until set. Code starts
    ''' at 0 and ShowOnAgriStabilitySupplementary at False.
    ''' </summary>
    Public Sub New()

        mstrRowID = String.Empty
        mstrT1163CodeID = String.Empty
        mstrDescription = String.Empty


    End Sub

    ''' <summary>
    ''' These field identifiers are used with glbError. They are numbered consecutively from 685, so
    ''' Code is 687 and ShowOnAgriStabilitySupplementary is 691.
    ''' </summary>
    Friend Enum menmFields
        RowID = 685
        T1163CodeID
        Code
        Description
        ReportSection
        AccountType
        ShowOnAgriStabilitySupplementary
    End Enum

    ''' <summary>
    ''' After a failed field check, two errors are rewritten before returning. An empty Description
    ''' becomes ForeignKeyRequired, and a duplicate Code is re-raised as UniqueUsedByAnotherRecord
    ''' with empty field details. Any other error is left as recorded. UserCheck runs only when
    ''' every field check passes.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean Implements GARDENIA.IAEPickerData.IsValidForInsert

        If Not IsValidForInsertUpdateGen() Then

            Select Case glbError.ErrorCode

                Case utlMsgBase.DatagenNew.StringTooSmallForField
                    If glbError.ErrorField = menmFields.Description Then
                        glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, "", "", "")
                    End If

                Case utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord
                    If glbError.ErrorField = menmFields.Code Then
                        glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, "", "", "")
                    End If

            End Select

            Return False

        ElseIf Not UserCheck() Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Update uses exactly the insert rules, including the error rewriting and UserCheck.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean Implements GARDENIA.IAEPickerData.IsValidForUpdate

        Return IsValidForInsert()

    End Function

    Public Function IsValidForDelete() As Boolean Implements GARDENIA.IAEPickerData.IsValidForDelete

        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' A Code of 0 yields the bare Description. Otherwise Code and Description are joined, so Code
    ''' 9600 with Description "Sales" gives "9600 - Sales".
    ''' </summary>
    Public ReadOnly Property CodeString As String
        Get
            If Code = 0 Then
                CodeString = Description
            Else
                CodeString = Code & " - " & Description
            End If
        End Get
    End Property
             
    ''' <summary>
    ''' Only AccountType values "E" and "I" are checked, using counts from
    ''' mgrGXAccounts.CountByT1163CodeIDTypeCode for this T1163CodeID; any other value passes. For
    ''' example, setting AccountType to "E" fails when at least one linked account has type code
    ''' "I", and the reverse also fails.
    ''' </summary>
    Private Function UserCheck() As Boolean

        'User cannot choose an Expense Account if the Report Section in use is in the Income Statement

        If AccountType = "E" AndAlso mgrGXAccounts.CountByT1163CodeIDTypeCode(T1163CodeID, "I") > 0 Then
            'Account Type must be set to Income if used on the Income Statement
            glbError.SetError(utlMsgBase.T1163T2042.T1163UsedOnIncomeAccount, menmFields.AccountType, "", "", "")
            Return False
        End If

        If AccountType = "I" AndAlso mgrGXAccounts.CountByT1163CodeIDTypeCode(T1163CodeID, "E") > 0 Then
            'Account Type must be set to Expense if used on the Expense Statement
            glbError.SetError(utlMsgBase.T1163T2042.T1163UsedOnExpenseAccount, menmFields.AccountType, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The list item's key is Code as text and its display text is CodeString, for example "9600"
    ''' and "9600 - Sales".
    ''' </summary>
    Public Function AEToListItem() As GARDENIA.AEListItemString Implements GARDENIA.IAEPickerData.AEToListItem
        Return New GARDENIA.AEListItemString(Code.ToString, CodeString)
    End Function
   
End Class
