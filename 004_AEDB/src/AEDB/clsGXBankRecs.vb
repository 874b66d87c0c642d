' Holds a bank reconciliation header: the bank account, the statement date and four balance
' totals. Setters trim strings and round decimals to four places. IsValidForInsertUpdateGen checks
' ID lengths, resolves the bank account through prvGXAccounts and requires a postable account of a
' permitted type, then checks the date and the ranges. Deletion is refused when the header does
' not exist or still has rows in BankRecDetails, so details have to be removed first. Errors go
' through glbError.SetError, and each check stops at the first failure.
#Region ""

Option Explicit On
Option Strict On

Namespace AEDB
Friend Class clsGXBankRecs

    'Local variable(s) to hold property value(s)
    Protected mstrRowID As String = String.Empty
    Protected mstrBankRecID As String = String.Empty
    Protected mstrBankAccountID As String = String.Empty
    ''' <summary>
    ''' An unset BankDate holds 1/1/0001 and so fails the 1900 check in validation.
    ''' </summary>
    Protected mdtmBankDate As Date = Nothing
    Protected mdecBankBalance As Decimal
    Protected mdecAccountBalance As Decimal
    Protected mdecDeposits As Decimal
    Protected mdecWithdrawals As Decimal

    ''' <summary>
    ''' All four totals share the symmetric range -99999999.99 to 99999999.99, so negative deposits
    ''' and withdrawals are accepted.
    ''' </summary>
    Friend Const mcdecBankBalanceMinValue As Decimal = -99999999.99D
    Friend Const mcdecBankBalanceMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAccountBalanceMinValue As Decimal = -99999999.99D
    Friend Const mcdecAccountBalanceMaxValue As Decimal = 99999999.99D
    Friend Const mcdecDepositsMinValue As Decimal = -99999999.99D
    Friend Const mcdecDepositsMaxValue As Decimal = 99999999.99D
    Friend Const mcdecWithdrawalsMinValue As Decimal = -99999999.99D
    Friend Const mcdecWithdrawalsMaxValue As Decimal = 99999999.99D

#Region " Properties "

    Public Property RowID() As String
        Get
            Return (mstrRowID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim()
            End If
        End Set
    End Property

    Public Property BankRecID() As String
        Get
            Return (mstrBankRecID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrBankRecID = String.Empty
            Else
                mstrBankRecID = value.Trim()
            End If
        End Set
    End Property

    Public Property BankAccountID() As String
        Get
            Return (mstrBankAccountID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrBankAccountID = String.Empty
            Else
                mstrBankAccountID = value.Trim()
            End If
        End Set
    End Property

    Public Property BankDate() As Date
        Get
            Return (mdtmBankDate)
        End Get
        Set(ByVal value As Date)
            mdtmBankDate = value
        End Set
    End Property

    Public Property BankBalance() As Decimal
        Get
            Return (mdecBankBalance)
        End Get
        Set(ByVal value As Decimal)
            ' Each decimal setter rounds to four places using round-half-to-even, for example
            ' 10.00005 becomes 10.0000.
            mdecBankBalance = Math.Round(value, 4)
        End Set
    End Property

    Public Property AccountBalance() As Decimal
        Get
            Return (mdecAccountBalance)
        End Get
        Set(ByVal value As Decimal)
            mdecAccountBalance = Math.Round(value, 4)
        End Set
    End Property

    Public Property Deposits() As Decimal
        Get
            Return (mdecDeposits)
        End Get
        Set(ByVal value As Decimal)
            mdecDeposits = Math.Round(value, 4)
        End Set
    End Property

    Public Property Withdrawals() As Decimal
        Get
            Return (mdecWithdrawals)
        End Get
        Set(ByVal value As Decimal)
            mdecWithdrawals = Math.Round(value, 4)
        End Set
    End Property

#End Region

#Region " Validation "

    ''' <summary>
    ''' The checks run in order and stop at the first failure, so only one error is reported per
    ''' call.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        'This function does not verify uniqueness of primary keys or alternate keys.
        'That would require a visit to the DB.

        'Validate primary key(s)
        '-----------------------
        If Len(Me.mstrRowID) <> 0 And Len(Me.mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        'Validate other column(s)
        '------------------------
        If Len(Me.mstrBankRecID) <> 0 And Len(Me.mstrBankRecID) <> 36 Then
            ' BankRecID only has to be empty or 36 characters. It is not required here, and the
            ' full constructor leaves it empty.
            glbError.SetError(4754, menmFields.BankRecID, "BankRecID", "", "")
            Return False
        End If
        If Len(Me.mstrBankAccountID) <> 0 And Len(Me.mstrBankAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.BankAccountID, "BankAccountID", "", "")
            Return False
        End If
        ' BankAccountID is required and must resolve to an existing account, or 3033 or 3018 is
        ' reported.
        If Me.mstrBankAccountID = String.Empty Then
            glbError.SetError(3033, menmFields.BankAccountID, "BankAccountID", "", "")
            Return False
        Else
            Dim clsParentItem As Object = Me.GetBankAccount()
            If clsParentItem Is Nothing Then
                glbError.SetError(3018, menmFields.BankAccountID, "BankAccountID", "", "")
                Return False
            End If
            With CType(clsParentItem, AEDB.clsGXAccounts)
                ' InStr looks for TypeCode inside "BR", so the codes "B", "R" and "BR" pass, while
                ' "V" returns 0 and fails with 4765.
                If InStr("BR", .TypeCode) = 0 Then
                    glbError.SetError(4765, menmFields.BankAccountID, "BankAccountID", "", "")
                    Return False
                End If
                ' A non-postable bank account fails with 4764 even when its type is accepted.
                If .IsPostable = False Then
                    glbError.SetError(4764, menmFields.BankAccountID, "BankAccountID", "", "")
                    Return False
                End If
            End With
        End If
        ' The date must be on or after 1/1/1900.
        If Me.mdtmBankDate < #1/1/1900# Then
            glbError.SetError(3362, menmFields.BankDate, "BankDate", "", "")
            Return False
        End If
        ' A BankBalance of -100000000 lies outside the range and fails with 4752, with both bounds
        ' passed as strings.
        If Not (Me.mdecBankBalance >= mcdecBankBalanceMinValue And Me.mdecBankBalance <= mcdecBankBalanceMaxValue) Then
            glbError.SetError(4752, menmFields.BankBalance, "BankBalance", mcdecBankBalanceMinValue.ToString, mcdecBankBalanceMaxValue.ToString)
            Return False
        End If
        If Not (Me.mdecAccountBalance >= mcdecAccountBalanceMinValue And Me.mdecAccountBalance <= mcdecAccountBalanceMaxValue) Then
            glbError.SetError(4752, menmFields.AccountBalance, "AccountBalance", mcdecAccountBalanceMinValue.ToString, mcdecAccountBalanceMaxValue.ToString)
            Return False
        End If
        If Not (Me.mdecDeposits >= mcdecDepositsMinValue And Me.mdecDeposits <= mcdecDepositsMaxValue) Then
            glbError.SetError(4752, menmFields.Deposits, "Deposits", mcdecDepositsMinValue.ToString, mcdecDepositsMaxValue.ToString)
            Return False
        End If
        If Not (Me.mdecWithdrawals >= mcdecWithdrawalsMinValue And Me.mdecWithdrawals <= mcdecWithdrawalsMaxValue) Then
            glbError.SetError(4752, menmFields.Withdrawals, "Withdrawals", mcdecWithdrawalsMinValue.ToString, mcdecWithdrawalsMaxValue.ToString)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checks existence first, then dependants, so a missing header reports 3017 before any count
    ''' is taken.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Callable from Children
        ' must already exist
        '---------------------------------------
        If prvGXBankRecs.Exists(Me.mstrBankRecID) = False Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        'Foreign Keys dependant on This:
        '--------------------------------
        If prvGXBankRecDetails.CountByBankRecID(Me.mstrBankRecID) > 0 Then
            ' Any BankRecDetails row pointing at this BankRecID blocks deletion. The error carries
            ' the BankRecDetails table description from mgrDbCommon.
            glbError.SetError(3016, menmFields.BankRecID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecDetails), "", "")
            Return False
        End If

        Return True
    End Function

#End Region

#Region " Relatives "

    ''' <summary>
    ''' Returns Nothing without a query when BankAccountID is empty. Validation reaches this call
    ''' only after an empty ID has been rejected.
    ''' </summary>
    Public Function GetBankAccount() As clsGXAccounts
        If Me.mstrBankAccountID = String.Empty Then Return Nothing
        Return prvGXAccounts.GetByKey(Me.mstrBankAccountID)
    End Function

#End Region

#Region " ListAndSearch "

    Public Function GetListKey() As String
        Return (Me.mstrBankRecID)
    End Function

    Public Function Clone() As clsGXBankRecs

        Return CType(Me.MemberwiseClone, clsGXBankRecs)

    End Function

#End Region

#Region " Construction "

    ''' <summary>
    ''' Fields are assigned directly, so values are neither trimmed nor rounded. BankRecID and RowID
    ''' stay empty.
    ''' </summary>
    Public Sub New(ByVal strBankAccountID As String, _
                   ByVal dtmBankDate As Date, _
                   ByVal decBankBalance As Decimal, _
                   ByVal decAccountBalance As Decimal, _
                   ByVal decDeposits As Decimal, _
                   ByVal decWithdrawals As Decimal)
        MyBase.New()

        Me.mstrBankAccountID = strBankAccountID
        Me.mdtmBankDate = dtmBankDate
        Me.mdecBankBalance = decBankBalance
        Me.mdecAccountBalance = decAccountBalance
        Me.mdecDeposits = decDeposits
        Me.mdecWithdrawals = decWithdrawals

    End Sub

    Public Sub New()
        MyBase.New()

    End Sub

#End Region

#Region " Hints "

    ''' <summary>
    ''' Formats BankDate with the current culture's short date pattern, so the same date can display
    ''' differently on other machines.
    ''' </summary>
    Public ReadOnly Property BankDateString() As String
        Get
            Return (Me.BankDate.ToShortDateString)
        End Get
    End Property

#End Region

#Region " Validation Overrides "

    Public Overloads Function IsValidForInsert() As Boolean
        If Me.IsValidForInsertUpdateGen() = False Then Return (False)

        Return (True)
    End Function


    Public Overloads Function IsValidForUpdate() As Boolean
        If Me.IsValidForInsertUpdateGen() = False Then Return (False)

        Return (True)
    End Function

    Public Overloads Function IsValidForDelete() As Boolean

        If Me.IsValidForDeleteGen() = False Then Return False

        Return True
    End Function

#End Region

#Region " Private "

    ''' <summary>
    ''' Numbering starts at 74, giving Withdrawals the value 81. These values identify the failing
    ''' field in glbError.SetError.
    ''' </summary>
    Friend Enum menmFields
        RowID = 74
        BankRecID
        BankAccountID
        BankDate
        BankBalance
        AccountBalance
        Deposits
        Withdrawals
    End Enum

#End Region

End Class
End Namespace
#End Region
