Option Strict Off
Option Explicit On

Imports MELRAREN.utlCmn


''' <summary>
''' Validation layer for one bank reconciliation: a bank account, a bank date and four amounts.
''' BankRecDetails lines refer to it by BankRecID, and while any exist it cannot be deleted.
''' </summary>
Friend Class clsGXBankRecs
    '---------------------------------------------------------------------------------------
    ' Class clsGXBankRecs, implementation of Data Layer for the
    ' "BankRecs" TABLE
    '
    ' INSERT, UPDATE, DELETE Routines for the
    ' database TABLE "BankRecs"
    '

    '
    ' Declaration of Fields of TABLE BankRecs
    '
    Protected mstrRowID As String
    Protected mstrBankRecID As String
    Protected mstrBankAccountID As String
    Protected mdtmBankDate As Date
    Protected mdecBankBalance As Decimal
    Protected mdecAccountBalance As Decimal
    Protected mdecDeposits As Decimal
    Protected mdecWithdrawals As Decimal

    '
    ' Declaration of Properties for the Fields of TABLE BankRecs
    '
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = value.Trim
        End Set
    End Property

    Public Property BankRecID() As String
        Get
            BankRecID = mstrBankRecID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrBankRecID = String.Empty Else mstrBankRecID = value.Trim
        End Set
    End Property

    Public Property BankAccountID() As String
        Get
            BankAccountID = mstrBankAccountID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrBankAccountID = String.Empty Else mstrBankAccountID = value.Trim
        End Set
    End Property

    Public Property BankDate() As Date
        Get
            BankDate = mdtmBankDate
        End Get
        Set(ByVal value As Date)
            mdtmBankDate = value
        End Set
    End Property

    Public Property BankBalance() As Decimal
        Get
            BankBalance = mdecBankBalance
        End Get
        Set(ByVal value As Decimal)
            ' Rounded to four places with banker's rounding, e.g. 250.12345 becomes 250.1234. The
            ' two-decimal check then rejects it, so callers must supply cents-precision values.
            mdecBankBalance = Math.Round(value, 4)
        End Set
    End Property

    Public Property AccountBalance() As Decimal
        Get
            AccountBalance = mdecAccountBalance
        End Get
        Set(ByVal value As Decimal)
            mdecAccountBalance = Math.Round(value, 4)
        End Set
    End Property

    Public Property Deposits() As Decimal
        Get
            Deposits = mdecDeposits
        End Get
        Set(ByVal value As Decimal)
            mdecDeposits = Math.Round(value, 4)
        End Set
    End Property

    Public Property Withdrawals() As Decimal
        Get
            Withdrawals = mdecWithdrawals
        End Get
        Set(ByVal value As Decimal)
            mdecWithdrawals = Math.Round(value, 4)
        End Set
    End Property

    '
    ' Declaration of Fields Limits for TABLE "BankRecs"
    '
    Friend Const mcdecBankBalanceMinValue As Decimal = -99999999.99D
    ''' <summary>
    ''' Unlike detail amounts, all four figures may be negative. Bounds are inclusive: -99999999.99
    ''' and 99999999.99 pass, -100000000 fails.
    ''' </summary>
    Friend Const mcdecBankBalanceMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAccountBalanceMinValue As Decimal = -99999999.99D
    Friend Const mcdecAccountBalanceMaxValue As Decimal = 99999999.99D
    Friend Const mcdecDepositsMinValue As Decimal = -99999999.99D
    Friend Const mcdecDepositsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecWithdrawalsMinValue As Decimal = -99999999.99D
    Friend Const mcdecWithdrawalsMaxValue As Decimal = 99999999.99D

    '
    ' Validation Function for INSERT and UPDATE
    ' Validates Values for each Field of the Table [BankRecs]
    ' However, it does not validate the primary key uniqueness or 
    ' relations to other entities or uniqueness in any parent-child relationship
    '
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Checks run in order and stop at the first failure, so only one error is reported. Each
        ' ID may be empty or exactly 36 characters.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.RowID, "RowID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrBankRecID) <> 0 And Len(mstrBankRecID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.BankRecID, "BankRecID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrBankAccountID) <> 0 And Len(mstrBankAccountID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.BankAccountID, "BankAccountID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf mstrBankAccountID = "" Then
            glbError.SetError(1067296858, menmFields.BankAccountID, "BankAccountID") '1067296858  BankAccountID is mandatory
            IsValidForInsertUpdateGen = False
        Else
            ' Fetched once and reused for the type and postable checks below.
            Dim objBankAccount As clsGXAccounts = GetBankAccount()
            If objBankAccount Is Nothing Then
                glbError.SetError(888933933, menmFields.BankAccountID, "BankAccountID") '888933933  Referenced BankAccountID does not exist in database
                IsValidForInsertUpdateGen = False
            ElseIf InStr("BR", objBankAccount.TypeCode) = 0 Then
                glbError.SetError(1296435713, menmFields.BankAccountID, "BankAccountID") '1296435713 This account has a type AccountType and cannot be used in this record.
                IsValidForInsertUpdateGen = False
            ElseIf objBankAccount.IsPostable = False Then
                glbError.SetError(7373719, menmFields.BankAccountID, "BankAccountID") '7373719    You it cannot enter postings for account AccountID because it is set up as an inactive account.
                IsValidForInsertUpdateGen = False
            ElseIf mdtmBankDate < #1/1/1900# Then
                glbError.SetError(-336118012, menmFields.BankDate, "BankDate") '-336118012 BankDate date should be greater than or equal to 1/1/1900
                IsValidForInsertUpdateGen = False
            ElseIf (mdecBankBalance < mcdecBankBalanceMinValue) Or (mdecBankBalance > mcdecBankBalanceMaxValue) Then
                glbError.SetError(-272612277, menmFields.BankBalance, "BankBalance", mcdecBankBalanceMinValue.ToString, mcdecBankBalanceMaxValue.ToString) '-272612277 Number should be from {1} to {2}
                IsValidForInsertUpdateGen = False
            ElseIf CheckDecimals(mdecBankBalance, 2) = False Then
                glbError.SetError(112174595, menmFields.BankBalance, "BankBalance", "2")  '112174595  The number {0} cannot contain more than {1} significant decimals
                IsValidForInsertUpdateGen = False
            ElseIf (mdecAccountBalance < mcdecAccountBalanceMinValue) Or (mdecAccountBalance > mcdecAccountBalanceMaxValue) Then
                glbError.SetError(-272612277, menmFields.AccountBalance, "AccountBalance", mcdecAccountBalanceMinValue.ToString, mcdecAccountBalanceMaxValue.ToString) '-272612277 Number should be from {1} to {2}
                IsValidForInsertUpdateGen = False
            ElseIf CheckDecimals(mdecAccountBalance, 2) = False Then
                glbError.SetError(112174595, menmFields.AccountBalance, "AccountBalance", "2")  '112174595  The number {0} cannot contain more than {1} significant decimals
                IsValidForInsertUpdateGen = False
            ElseIf (mdecDeposits < mcdecDepositsMinValue) Or (mdecDeposits > mcdecDepositsMaxValue) Then
                glbError.SetError(-272612277, menmFields.Deposits, "Deposits", mcdecDepositsMinValue.ToString, mcdecDepositsMaxValue.ToString) '-272612277 Number should be from {1} to {2}
                IsValidForInsertUpdateGen = False
            ElseIf CheckDecimals(mdecDeposits, 2) = False Then
                glbError.SetError(112174595, menmFields.Deposits, "Deposits", "2")  '112174595  The number {0} cannot contain more than {1} significant decimals
                IsValidForInsertUpdateGen = False
            ElseIf (mdecWithdrawals < mcdecWithdrawalsMinValue) Or (mdecWithdrawals > mcdecWithdrawalsMaxValue) Then
                glbError.SetError(-272612277, menmFields.Withdrawals, "Withdrawals", mcdecWithdrawalsMinValue.ToString, mcdecWithdrawalsMaxValue.ToString) '-272612277 Number should be from {1} to {2}
                IsValidForInsertUpdateGen = False
            ElseIf CheckDecimals(mdecWithdrawals, 2) = False Then
                glbError.SetError(112174595, menmFields.Withdrawals, "Withdrawals", "2")  '112174595  The number {0} cannot contain more than {1} significant decimals
                IsValidForInsertUpdateGen = False
            Else
                IsValidForInsertUpdateGen = True
            End If
        End If
    End Function

    '
    ' Validation Function for DELETE
    ' Checks that the record exists and has no child records
    '
    Protected Function IsValidForDeleteGen() As Boolean
        ' Existence is tested before children, so a missing record reports "not found" rather than
        ' the linked-records error.
        If prvGXBankRecs.Exists(mstrBankRecID) = False Then
            glbError.SetError(-1498521962) '-1498521962  Record not found. Cannot be deleted
            IsValidForDeleteGen = False
        ElseIf prvGXBankRecDetails.CountByBankRecID(mstrBankRecID) > 0 Then ' this contains a Child entity
            ' The last argument supplies the BankRecDetails table description for the message.
            glbError.SetError(-505307653, menmFields.BankRecID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecDetails))  '-505307653 Entity cannot be deleted. This entity is linked to at least one record in {1}. Remove the association with all other objects before deleting this entity.
            IsValidForDeleteGen = False
        Else
            IsValidForDeleteGen = True
        End If
    End Function


    '
    ' Retrieves a related object of CLASS clsGXAccounts into a Parent Object
    ' on a Parent field BankAccountID
    '
    Public Function GetBankAccount() As clsGXAccounts
        If mstrBankAccountID = "" Then
            GetBankAccount = Nothing
            Exit Function
        End If
        GetBankAccount = prvGXAccounts.GetByKey(mstrBankAccountID)
    End Function

    '
    ' Returns an identifier of class instance, which identifies it from other objects
    '
    Public Function GetListKey() As String
        ' Both constructors leave BankRecID empty, so the key is empty until the ID is assigned.
        GetListKey = mstrBankRecID
    End Function

    '
    ' Clone an object
    '
    Public Function Clone() As clsGXBankRecs
        Clone = MemberwiseClone()
    End Function

    '
    ' Constructor with fields assignment
    '
    Public Sub New(ByVal strBankAccountID As String, _
                   ByVal dtmBankDate As Date, _
                   ByVal decBankBalance As Decimal, _
                   ByVal decAccountBalance As Decimal, _
                   ByVal decDeposits As Decimal, _
                   ByVal decWithdrawals As Decimal)
        ' Arguments are stored as passed, without the Trim and four-place rounding of the setters.
        ' BankRecID stays empty, which the length check accepts.
        mstrRowID = String.Empty
        mstrBankRecID = String.Empty
        mstrBankAccountID = String.Empty
        mdtmBankDate = Nothing
        mstrBankAccountID = strBankAccountID
        mdtmBankDate = dtmBankDate
        mdecBankBalance = decBankBalance
        mdecAccountBalance = decAccountBalance
        mdecDeposits = decDeposits
        mdecWithdrawals = decWithdrawals
    End Sub

    '
    ' Default Constructor
    '
    Public Sub New()
        mstrRowID = String.Empty
        mstrBankRecID = String.Empty
        mstrBankAccountID = String.Empty
        mdtmBankDate = Nothing
    End Sub

    '
    ' Extra Functions
    ' Dates are displayed as Short date in Combo boxes
    ' 
    Public ReadOnly Property BankDateString() As String
        Get
            ' Formatted with the current culture's short date pattern, so the text depends on the
            ' machine's regional settings.
            BankDateString = BankDate.ToShortDateString
        End Get
    End Property

    '
    ' The following Enum represent mapping for table fields
    ' to the localized table descriptions in Error Messages.dat file
    '
    Friend Enum menmFields
        ''' <summary>
        ''' Field numbers 70 to 77 follow those used by BankRecDetails (60 to 69).
        ''' </summary>
        RowID = 70 ' Row ID
        BankRecID = 71 ' BankRecID
        BankAccountID = 72 ' Bank Account ID
        BankDate = 73 ' Bank Date
        BankBalance = 74 ' Bank Balance
        AccountBalance = 75 ' Account Balance
        Deposits = 76 ' Deposits
        Withdrawals = 77 ' Withdrawals
    End Enum

    '
    ' Validation Function for INSERT
    ' Validates if the new record conforms the following criteria:
    '   - Valid constraints on table fields (from IfValidForInsertUpdateGen function)
    '
    Public Function IsValidForInsert() As Boolean
        ' Insert and update apply the same field checks; uniqueness of BankRecID is not tested
        ' here.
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
