Option Strict Off
Option Explicit On


''' <summary>
''' Validation layer for one account flagged for the resale program in one fiscal year. The pair
''' AccountID and FiscalYearID identifies the record, as GetListKey and the delete check show.
''' </summary>
Friend Class clsGXAgriStabilityPEIResaleAccounts
    '---------------------------------------------------------------------------------------
    ' Class clsGXAgriStabilityPEIResaleAccounts, implementation of Data Layer for the
    ' "AgriStabilityPEIResaleAccounts" TABLE
    '
    ' INSERT, UPDATE, DELETE Routines for the
    ' database TABLE "AgriStabilityPEIResaleAccounts"
    '

    '
    ' Declaration of Fields of TABLE AgriStabilityPEIResaleAccounts
    '
    Protected mstrRowID As String
    Protected mstrAccountID As String
    Protected mstrFiscalYearID As String

    '
    ' Declaration of Properties for the Fields of TABLE AgriStabilityPEIResaleAccounts
    '
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = value.Trim
        End Set
    End Property

    Public Property AccountID() As String
        Get
            AccountID = mstrAccountID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrAccountID = String.Empty Else mstrAccountID = value.Trim
        End Set
    End Property

    Public Property FiscalYearID() As String
        Get
            FiscalYearID = mstrFiscalYearID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrFiscalYearID = String.Empty Else mstrFiscalYearID = value.Trim
        End Set
    End Property

    '
    ' Validation Function for INSERT and UPDATE
    ' Validates Values for each Field of the Table [AgriStabilityPEIResaleAccounts]
    ' However, it does not validate the primary key uniqueness or 
    ' relations to other entities or uniqueness in any parent-child relationship
    '
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Checks run in order and stop at the first failure, so glbError holds only one error per
        ' call. An ID may be empty or exactly 36 characters; any other length fails here.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.RowID, "RowID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.AccountID, "AccountID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf mstrAccountID = "" Then
            glbError.SetError(1067296858, menmFields.AccountID, "AccountID") '1067296858  AccountID is mandatory
            IsValidForInsertUpdateGen = False
        Else
            ' Fetched once and reused for the type and postable checks, so the account is looked
            ' up only one time.
            Dim objAccount As clsGXAccounts = GetAccount()
            If objAccount Is Nothing Then
                glbError.SetError(888933933, menmFields.AccountID, "AccountID") '888933933  Referenced AccountID does not exist in database
                IsValidForInsertUpdateGen = False
            ElseIf InStr("V", objAccount.TypeCode) = 0 Then
                glbError.SetError(1296435713, menmFields.AccountID, "AccountID") '1296435713 This account has a type AccountType and cannot be used in this record.
                IsValidForInsertUpdateGen = False
            ElseIf objAccount.IsPostable = False Then
                glbError.SetError(7373719, menmFields.AccountID, "AccountID") '7373719    You it cannot enter postings for account AccountID because it is set up as an inactive account.
                IsValidForInsertUpdateGen = False
            ElseIf Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
                glbError.SetError(-1175107497, menmFields.FiscalYearID, "FiscalYearID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
                IsValidForInsertUpdateGen = False
            ElseIf mstrFiscalYearID = "" Then
                glbError.SetError(1067296858, menmFields.FiscalYearID, "FiscalYearID") '1067296858  FiscalYearID is mandatory
                IsValidForInsertUpdateGen = False
            ElseIf GetFiscalYear() Is Nothing Then
                glbError.SetError(888933933, menmFields.FiscalYearID, "FiscalYearID") '888933933  Referenced FiscalYearID does not exist in database
                IsValidForInsertUpdateGen = False
            Else
                IsValidForInsertUpdateGen = True
            End If
        End If
    End Function

    '
    ' Validation Function for DELETE
    ' Checks that the record exists in the database
    '
    Protected Function IsValidForDeleteGen() As Boolean
        ' Existence is tested by AccountID and FiscalYearID together, not by RowID.
        If prvGXAgriStabilityPEIResaleAccounts.Exists(mstrAccountID, mstrFiscalYearID) = False Then
            glbError.SetError(-1498521962) '-1498521962  Record not found. Cannot be deleted
            IsValidForDeleteGen = False
        Else
            IsValidForDeleteGen = True
        End If
    End Function


    '
    ' Retrieves a related object of CLASS clsGXAccounts into a Parent Object
    ' on a Parent field AccountID
    '
    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = "" Then
            GetAccount = Nothing
            Exit Function
        End If
        GetAccount = prvGXAccounts.GetByKey(mstrAccountID)
    End Function

    '
    ' Retrieves a related object of CLASS clsGXFiscalYears into a Parent Object
    ' on a Parent field FiscalYeariD
    '
    Public Function GetFiscalYear() As clsGXFiscalYears
        If mstrFiscalYearID = "" Then
            GetFiscalYear = Nothing
            Exit Function
        End If
        GetFiscalYear = prvGXFiscalYears.GetByKey(mstrFiscalYearID)
    End Function

    '
    ' Returns an identifier of class instance, which identifies it from other objects
    '
    Public Function GetListKey() As String
        ' Joins the two key parts with a comma, e.g. AccountID "A" and FiscalYearID "F" give
        ' "A,F".
        GetListKey = mstrAccountID + "," + mstrFiscalYearID
    End Function

    '
    ' Clone an object
    '
    Public Function Clone() As clsGXAgriStabilityPEIResaleAccounts
        ' All fields are Strings, which are immutable, so the shallow copy can be changed without
        ' affecting the source object.
        Clone = MemberwiseClone()
    End Function

    '
    ' Constructor with fields assignment
    '
    Public Sub New(ByVal strAccountID As String, _
                   ByVal strFiscalYearID As String)
        mstrRowID = String.Empty
        mstrAccountID = String.Empty
        mstrFiscalYearID = String.Empty
        ' Arguments are stored as passed: the Trim and Nothing-to-empty handling of the property
        ' setters is not applied. RowID stays empty, which the length check accepts.
        mstrAccountID = strAccountID
        mstrFiscalYearID = strFiscalYearID
    End Sub

    '
    ' Default Constructor
    '
    Public Sub New()
        mstrRowID = String.Empty
        mstrAccountID = String.Empty
        mstrFiscalYearID = String.Empty

    End Sub
    '
    ' The following Enum represent mapping for table fields
    ' to the localized table descriptions in Error Messages.dat file
    '
    Friend Enum menmFields
        ''' <summary>
        ''' The numbers pick the field name used in error messages; the numbering continues in
        ''' BankRecDetails (60 to 69) and BankRecs (70 to 77).
        ''' </summary>
        RowID = 49              ' RowID
        AccountID = 50          ' Account ID
        FiscalYearID = 51       ' Fiscal Year ID
    End Enum

    '
    ' Validation Function for INSERT
    ' Validates if the new record conforms the following criteria:
    '   - Valid constraints on table fields (from IfValidForInsertUpdateGen function)
    '
    Public Function IsValidForInsert() As Boolean
        ' Insert and update apply the same field checks; key uniqueness is not tested here.
        If IsValidForInsertUpdateGen() = False Then
            IsValidForInsert = False
        Else
            IsValidForInsert = True
        End If
    End Function

    '
    ' Validation Function for UPDATE
    ' Validates if the edited record conforms the following criteria:
    '   - Valid constraints on table fields (from IfValidForInsertUpdateGen function)
    '
    Public Function IsValidForUpdate() As Boolean
        If IsValidForInsertUpdateGen() = False Then
            IsValidForUpdate = False
        Else
            IsValidForUpdate = True
        End If
    End Function

    '
    ' Validation Function for DELETE
    ' Checks if the record can be deleted from the Table without causing
    ' and non-referential integrity
    '
    Public Function IsValidForDelete() As Boolean
        If IsValidForDeleteGen() = False Then
            IsValidForDelete = False
        Else
            IsValidForDelete = True
        End If
    End Function

End Class
