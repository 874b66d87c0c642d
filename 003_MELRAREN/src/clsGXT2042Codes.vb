''' <summary>
''' Represents one T2042 code record, a numbered description with an account type, and exposes it to
''' GARDENIA pickers through IAEPickerData. String setters trim their input and turn Nothing into an
''' empty string. Insert and update share IsValidForInsertUpdateGen, which checks each field in turn
''' and then rejects a Code already held by a record with a different RowID. IsValidForInsert then
''' rewrites two of the resulting glbError entries. Deletion requires that the record exists and
''' that prvGXAccounts counts no account using its T2042CodeID.
''' </summary>
Friend Class clsGXT2042Codes
    Implements GARDENIA.IAEPickerData
#Region " Members"
    Protected mstrRowID As String
    ''' <summary>
    ''' This ID is empty after construction. It serves as the picker list key and as the reference
    ''' counted by prvGXAccounts on delete.
    ''' </summary>
    Protected mstrT2042CodeID As String
    Protected mintCode As Integer
    Protected mstrDescription As String
    Protected mstrAccountType As String
#End Region
#Region " Constants"
    ''' <summary>
    ''' Code must lie in the inclusive range 1 to 99999999, so the starting value of 0 fails
    ''' validation.
    ''' </summary>
    Friend Const mcintCodeMinValue As Integer = 1
    Friend Const mcintCodeMaxValue As Integer = 99999999
    ''' <summary>
    ''' Description must be 1 to 500 characters after trimming, so a description of spaces only
    ''' fails.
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

    Public Property T2042CodeID() As String
        Get
            Return mstrT2042CodeID
        End Get

        Set(Value As String)
            If Value Is Nothing Then
                mstrT2042CodeID = String.Empty
            Else
                mstrT2042CodeID = Value.Trim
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

    
#End Region

    ''' <summary>
    ''' Checks stop at the first failure. AccountType must be in the T2042AccountType static list,
    ''' and the Code lookup runs only if every field check has passed.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim udtAccountsAccountExisting As clsGXT2042Codes = Nothing

        ' A non-empty ID must be exactly 36 characters long; an empty one passes.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False

        ElseIf Len(mstrT2042CodeID) <> 0 And Len(mstrT2042CodeID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.T2042CodeID, "T2042CodeID", "", "")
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

        ElseIf Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T2042AccountType, mstrAccountType) Then
            'mstrAccountType is not a valid SList english string
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, CInt(menmFields.AccountType), "AccountType", "", "")
            Return False

        End If

        'check if Code is in existing use by another record.
        udtAccountsAccountExisting = prvGXT2042Codes.GetByCode(mintCode)
        ' A match on Code is tolerated only when it is the same record by RowID. Renumbering
        ' record A to a Code already held by record B fails, while re-saving A with its own Code
        ' passes.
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
        If Not prvGXT2042Codes.Exists(mstrT2042CodeID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False

        ElseIf prvGXAccounts.CountByT2042CodeID(mstrT2042CodeID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, _
            menmFields.T2042CodeID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts), "", "")
            Return False

        End If

        Return True
    End Function

    ''' <summary>
    ''' The picker list key is T2042CodeID, not Code.
    ''' </summary>
    Public Function GetListKey() As String Implements GARDENIA.IAEPickerData.GetListKey
        Return mstrT2042CodeID
    End Function

    ''' <summary>
    ''' This is a shallow copy, but every field is a String or Integer, so reassigning properties on
    ''' the copy does not affect the original.
    ''' </summary>
    Public Function Clone() As clsGXT2042Codes

        Return CType(MemberwiseClone(), clsGXT2042Codes)

    End Function

    ''' <summary>
    ''' The arguments are stored without trimming, so a Nothing strAccountType stays Nothing. RowID
    ''' and T2042CodeID start empty.
    ''' </summary>
    Public Sub New( _
    ByVal intCode As Integer, _
    ByVal strDescription As String, _
    ByVal strAccountType As String)

        mstrRowID = String.Empty

        mstrT2042CodeID = String.Empty

        mstrDescription = String.Empty

        mintCode = intCode
        mstrDescription = strDescription
        mstrAccountType = strAccountType

    End Sub

    ''' <summary>
    ''' AccountType is not assigned here and stays Nothing until set, and Code starts at 0.
    ''' </summary>
    Public Sub New()

        mstrRowID = String.Empty
        mstrT2042CodeID = String.Empty
        mstrDescription = String.Empty


    End Sub

    ''' <summary>
    ''' These identifiers are numbered consecutively from 692, so Code is 694 and AccountType is
    ''' 696.
    ''' </summary>
    Friend Enum menmFields
        RowID = 692
        T2042CodeID
        Code
        Description
        AccountType
    End Enum

    ''' <summary>
    ''' An empty-Description error is rewritten to ForeignKeyRequired, and a duplicate-Code error is
    ''' re-raised with empty field details. There is no separate user check, so passing
    ''' IsValidForInsertUpdateGen is enough for success.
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
        End If

        Return True

    End Function
    ''' <summary>
    ''' Update applies exactly the insert rules, including the error rewriting.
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
    ''' A Code of 0 yields the bare Description; otherwise Code 1234 with Description "Fuel" gives
    ''' "1234 - Fuel".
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
    ''' The list item pairs Code as text with CodeString as display text, for example "1234" and
    ''' "1234 - Fuel".
    ''' </summary>
    Public Function AEToListItem() As GARDENIA.AEListItemString Implements GARDENIA.IAEPickerData.AEToListItem
        Return New GARDENIA.AEListItemString(Code.ToString, CodeString)
    End Function

End Class
