' Holds one pay type record in memory and decides whether it may be inserted, updated or deleted.
' String properties trim their input and turn Nothing into an empty string, so the validators
' measure trimmed lengths. IsValidForInsert runs the private Validate first, then
' IsValidForInsertUpdateGen, which checks field lengths, loads the expense account through
' prvGXAccounts, checks its type and postability, and checks description uniqueness through
' prvGXPayTypes. IsValidForDelete checks that the record exists and that two child tables don't
' use it. Each check reports a failure through glbError.SetError tagged with a menmFields value
' and stops at the first failure, so the caller sees one error at a time.
Namespace AEDB
Class clsGXPayTypes

    'Class properties and variables -------------------------------------------
    Protected mstrRowID As String
    ''' <summary>
    ''' When written through the properties, string fields hold trimmed text and store Nothing as an
    ''' empty string; the eight-argument constructor writes them directly, so values passed there
    ''' keep surrounding spaces and a Nothing stays Nothing.
    ''' </summary>
    Protected mstrPayTypeID As String
    Protected mstrDescription As String
    Protected mstrT4Box As String
    Protected mstrRL1Box As String
    Protected mstrExpenseAccountID As String
    ''' <summary>
    ''' Boolean flags are stored exactly as given, and none of the validation routines here read
    ''' them.
    ''' </summary>
    Protected mblnHSF As Boolean
    Protected mblnWCB As Boolean
    Protected mblnVacationable As Boolean
    Protected mblnIsActive As Boolean

    '-----------------------------------------------------------------------------------------------
    'Class properties validation and constants
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintT4BoxMinLength As Integer = 0
    Friend Const mcintT4BoxMaxLength As Integer = 2
    Friend Const mcintRL1BoxMinLength As Integer = 0
    Friend Const mcintRL1BoxMaxLength As Integer = 1

    '-----------------------------------------------------------------------------------------------
    'Class Properties
    '-----------------------------------------------------------------------------------------------
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes an empty string so that Len and the = "" tests in the validators see
            ' one consistent empty value; every string property below follows the same pattern.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property


    Public Property PayTypeID() As String
        Get
            PayTypeID = mstrPayTypeID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPayTypeID = String.Empty
            Else
                mstrPayTypeID = Value.Trim
            End If
        End Set
    End Property


    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = Value.Trim
            End If
        End Set
    End Property


    Public Property T4Box() As String
        Get
            T4Box = mstrT4Box
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrT4Box = String.Empty
            Else
                mstrT4Box = Value.Trim
            End If
        End Set
    End Property


    Public Property RL1Box() As String
        Get
            RL1Box = mstrRL1Box
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRL1Box = String.Empty
            Else
                mstrRL1Box = Value.Trim
            End If
        End Set
    End Property


    Public Property ExpenseAccountID() As String
        Get
            ExpenseAccountID = mstrExpenseAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrExpenseAccountID = String.Empty
            Else
                mstrExpenseAccountID = Value.Trim
            End If
        End Set
    End Property


    ''' <summary>
    ''' Boolean properties assign straight through, with no trimming or checks.
    ''' </summary>
    Public Property HSF() As Boolean
        Get
            HSF = mblnHSF
        End Get
        Set(ByVal Value As Boolean)
            mblnHSF = Value
        End Set
    End Property


    Public Property WCB() As Boolean
        Get
            WCB = mblnWCB
        End Get
        Set(ByVal Value As Boolean)
            mblnWCB = Value
        End Set
    End Property


    Public Property Vacationable() As Boolean
        Get
            Vacationable = mblnVacationable
        End Get
        Set(ByVal Value As Boolean)
            mblnVacationable = Value
        End Set
    End Property


    Public Property IsActive() As Boolean
        Get
            IsActive = mblnIsActive
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActive = Value
        End Set
    End Property


    '-----------------------------------------------------------------------------------------------
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' Locals hold the account loaded for the foreign-key checks and any existing pay type
        ' found with the same description.
        Dim objExpenseAccount As clsGXAccounts
        Dim objPayTypes As clsGXPayTypes = Nothing

        'Validate values
        If (Len(mstrRowID) <> 0) _
        And (Len(mstrRowID) <> 36) Then
            ' IDs must be empty or exactly 36 characters. A 35-character value fails with
            ' DatagenNew.GuidValueInvalid.
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXPayTypes.menmFields.RowID, "RowID")
            Return False
        End If

        If (Len(mstrPayTypeID) <> 0) _
        And (Len(mstrPayTypeID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXPayTypes.menmFields.PayTypeID, "PayTypeID")
            Return False
        End If

        ' Length is measured after the setter trims the value, so "  Wages  " counts as 5. A
        ' 51-character description fails with DatagenNew.StringTooLargeForField.
        If (Len(mstrDescription) > mcintDescriptionMaxLength) Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXPayTypes.menmFields.Description, "Description")
            Return False
        End If

        If (Len(mstrDescription) < mcintDescriptionMinLength) Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXPayTypes.menmFields.Description, "Description")
            Return False
        End If

        ' A 3-character T4Box such as "14A" fails as too large, while "14" or an empty value
        ' passes.
        If (Len(mstrT4Box) > mcintT4BoxMaxLength) Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXPayTypes.menmFields.T4Box, "T4Box")
            Return False
        End If

        If (Len(mstrT4Box) < mcintT4BoxMinLength) Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXPayTypes.menmFields.T4Box, "T4Box")
            Return False
        End If

        If (Len(mstrRL1Box) > mcintRL1BoxMaxLength) Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXPayTypes.menmFields.RL1Box, "RL1Box")
            Return False
        End If

        If (Len(mstrRL1Box) < mcintRL1BoxMinLength) Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXPayTypes.menmFields.RL1Box, "RL1Box")
            Return False
        End If

        ' An empty ExpenseAccountID passes this format check because its length is 0, and the
        ' required-key check that follows catches it.
        If (Len(mstrExpenseAccountID) <> 0) _
        And (Len(mstrExpenseAccountID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXPayTypes.menmFields.ExpenseAccountID, "ExpenseAccountID")
            Return False
        End If

        If mstrExpenseAccountID = "" Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, clsGXPayTypes.menmFields.ExpenseAccountID, "ExpenseAccountID")
            Return False
        End If

        ' Reached only with a 36-character ID; a Nothing result from the lookup is reported as
        ' ForeignRecordMissing.
        objExpenseAccount = GetExpenseAccount()
        If objExpenseAccount Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, clsGXPayTypes.menmFields.ExpenseAccountID, "ExpenseAccountID")
            Return False
        End If

        ' Passes only when the account's TypeCode is found inside the string "E", so an account
        ' typed "E" is accepted and any other single letter is rejected with
        ' DatagenNew.AccountWrongTypeCode.
        If InStr("E", objExpenseAccount.TypeCode) = 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, clsGXPayTypes.menmFields.ExpenseAccountID, "ExpenseAccountID")
            Return False
        End If

        ' Runs after the type check, so an account that has the wrong type and is also not
        ' postable reports only AccountWrongTypeCode.
        If Not objExpenseAccount.IsPostable Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, clsGXPayTypes.menmFields.ExpenseAccountID, "ExpenseAccountID")
            Return False
        End If

        'Validate that description is not duplicated
        objPayTypes = prvGXPayTypes.GetByDescription(mstrDescription)
        ' A match carrying this record's own RowID is allowed, so an update can keep its
        ' description. On insert RowID is usually empty, so any stored pay type with the same
        ' trimmed description has a different RowID and fails; updating row A to a description
        ' held by row B fails the same way.
        If objPayTypes IsNot Nothing Then
            If objPayTypes.RowID <> mstrRowID Then
                glbError.SetError(utlMsgBase.Payroll.PayTypeNameMustBeUnique, clsGXPayTypes.menmFields.description, "Description")
                Return False
            End If
        End If

        ' True only after every check above has passed; glbError is not touched by this method in
        ' that case.
        Return True

    End Function



    '-----------------------------------------------------------------------------------------------
    Protected Function IsValidForDeleteGen() As Boolean

        'Check that exists
        If Not prvGXPayTypes.Exists(mstrPayTypeID) Then
            ' Existence is looked up by PayTypeID, not RowID, so PayTypeID must be loaded before
            ' deleting; this error carries no field tag.
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
            Return False
        End If

        'All of our Deletes contained in the Foriegn "Child" project
        If prvGXEmployeePayTypes.CountByPayTypeID(mstrPayTypeID) > 0 Then
            ' The message names the blocking table through GetTableNameDescription.
            ' EmployeePayTypes is checked before PayChequeDetails, so a pay type used by both
            ' reports only EmployeePayTypes.
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXPayTypes.menmFields.PayTypeID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.EmployeePayTypes))
            Return False
        End If

        If prvGXPayChequeDetails.CountByPayTypeID(mstrPayTypeID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXPayTypes.menmFields.PayTypeID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails))
            Return False
        End If

        ' True means the record exists and neither child table counted any rows for this
        ' PayTypeID.
        Return True

    End Function


    '-----------------------------------------------------------------------------------------------
    Public Function GetExpenseAccount() As clsGXAccounts
        ' An empty ID returns Nothing without a lookup; otherwise the account is fetched by key,
        ' and IsValidForInsertUpdateGen treats a Nothing result as a missing record.
        If mstrExpenseAccountID = "" Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrExpenseAccountID)
        End If
    End Function


    '-----------------------------------------------------------------------------------------------
    Public Function GetListKey() As String
        ' PayTypeID, not RowID, serves as the key for lists.
        Return mstrPayTypeID
    End Function


    '-----------------------------------------------------------------------------------------------
    Public Function Clone() As clsGXPayTypes
        ' MemberwiseClone makes a shallow copy; every field is a String or Boolean, so setting a
        ' property on the clone leaves the original unchanged.
        Return CType(Me.MemberwiseClone, clsGXPayTypes)
    End Function


    '-----------------------------------------------------------------------------------------------
    ' METHOD: New() - constructor
    '-----------------------------------------------------------------------------------------------
    Public Sub New(ByVal strDescription As String, ByVal strT4Box As String, ByVal strRL1Box As String, ByVal strExpenseAccountID As String, ByVal blnHSF As Boolean, ByVal blnWCB As Boolean, ByVal blnVacationable As Boolean, ByVal blnIsActive As Boolean)

        'Initialize member variables to database null equivalent
        mstrRowID = String.Empty
        ' RowID and PayTypeID remain empty after this constructor; the other four strings are
        ' overwritten below by the arguments.
        mstrPayTypeID = String.Empty
        mstrDescription = String.Empty
        mstrT4Box = String.Empty
        mstrRL1Box = String.Empty
        mstrExpenseAccountID = String.Empty

        mstrDescription = strDescription
        mstrT4Box = strT4Box
        mstrRL1Box = strRL1Box
        mstrExpenseAccountID = strExpenseAccountID
        mblnHSF = blnHSF
        mblnWCB = blnWCB
        mblnVacationable = blnVacationable
        mblnIsActive = blnIsActive

    End Sub

    '-----------------------------------------------------------------------------------------------
    ' METHOD: New() - constructor
    '-----------------------------------------------------------------------------------------------
    Public Sub New()

        'Initialize member variables to database null equivalent
        mstrRowID = String.Empty
        ' Boolean fields keep their default False, so a pay type built here starts with IsActive
        ' False.
        mstrPayTypeID = String.Empty
        mstrDescription = String.Empty
        mstrT4Box = String.Empty
        mstrRL1Box = String.Empty
        mstrExpenseAccountID = String.Empty

    End Sub


    Public Function IsValidForInsert() As Boolean

        Dim lngErrorCode As Integer

        ' Validate runs first, so an empty Description or ExpenseAccountID fails with codes 674 or
        ' 675. The DatagenNew.StringTooSmallForField and DatagenNew.ForeignKeyRequired checks in IsValidForInsertUpdateGen only
        ' report them when that method is called directly.
        If Not Me.Validate() Then Return False

        If Not IsValidForInsertUpdateGen() Then

            ' Holds the code left in glbError by whichever check failed.
            lngErrorCode = glbError.ErrorCode
            ' A duplicate description is reported as DatagenNew.UniqueUsedByAnotherRecord instead of
            ' Payroll.PayTypeNameMustBeUnique. Because IsValidForUpdate calls this method, updates get
            ' the insert code too.
            If lngErrorCode = utlMsgBase.Payroll.PayTypeNameMustBeUnique Then
                ' VB names are case-insensitive, so menmFields.description is the same member as
                ' Description. Only the duplicate-description error tagged with that field is
                ' rewritten; every other failure is returned with its original code and field.
                If glbError.ErrorField = clsGXPayTypes.menmFields.description Then
                    glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord)
                End If
            End If

            Return False
        End If

        Return True

    End Function


    Public Function IsValidForUpdate() As Boolean
        ' Updates use exactly the insert rules; a record that keeps its own description still
        ' passes the uniqueness check because its RowID matches.
        Return IsValidForInsert()
    End Function


    Public Function IsValidForDelete() As Boolean

        ' Adds no rules of its own and returns the result of IsValidForDeleteGen as is.
        If Not IsValidForDeleteGen() Then Return False
        Return True

    End Function


    Private Function Validate() As Boolean
        ' Reads through the properties, so trimmed values are compared; a Nothing left by the
        ' eight-argument constructor also equals "" under VB string comparison. Description is
        ' checked first, so when both fields are empty only 674 is reported.
        If Me.Description = "" Then
            glbError.SetError(674, clsGXPayTypes.menmFields.Description)
            Return False
        End If

        If Me.ExpenseAccountID = "" Then
            glbError.SetError(675, clsGXPayTypes.menmFields.ExpenseAccountID)
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Values tag the field an error belongs to when passed to glbError.SetError, and
    ''' IsValidForInsert reads one back through glbError.ErrorField.
    ''' </summary>
    Friend Enum menmFields
        RowID = 551
        PayTypeID = 552
        Description = 553
        T4Box = 554
        RL1Box = 555
        ExpenseAccountID = 556
        HSF = 557
        WCB = 558
        Vacationable = 559
        IsActive = 560
    End Enum
End Class
End Namespace
