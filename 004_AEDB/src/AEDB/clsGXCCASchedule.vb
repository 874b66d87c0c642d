' Holds one CCA schedule record: a class number and the IDs of its book value and accumulated
' depreciation accounts, exposed through trimmed string properties. Before saving, callers run
' IsValidForInsert or IsValidForUpdate. Both apply the shared checks in IsValidForInsertUpdateGen,
' then the 10.1 flag rule, then class-number uniqueness, and each check stops at the first failure
' after recording it through glbError.SetError. Account lookups go through prvGXAccounts.
' IsValidForDelete consults prvGXCapitalAssets and prvGXCCAScheduleYears, so a schedule still
' referenced by either is kept.
Option Strict On
Option Explicit On
Imports System.Data.SqlServerCe
Namespace AEDB
Friend Class clsGXCCASchedule
    ''' <summary>
    ''' Backing fields start as String.Empty and the setters turn Nothing into String.Empty, so the
    ''' validation code can compare against String.Empty directly.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrCCAScheduleID As String = String.Empty
    Protected mstrClassNumber As String = String.Empty
    Protected mstrBookValueAccountID As String = String.Empty
    Protected mstrAccumulatedDepreciationAccountID As String = String.Empty

    ''' <summary>
    ''' Field identifiers passed to glbError.SetError, so a recorded error names the member that
    ''' failed.
    ''' </summary>
    Friend Enum menmFields
        RowID = 205
        CCAScheduleID = 206
        ClassNumber = 207
        BookValueAccountID = 208
        AccumulatedDepreciationAccountID = 209
    End Enum

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes String.Empty and other values are trimmed, so " ab " is stored as
            ' "ab"; every string setter in this class follows the same pattern.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property
    Public Property CCAScheduleID() As String
        Get
            Return mstrCCAScheduleID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCCAScheduleID = String.Empty
            Else
                mstrCCAScheduleID = Value.Trim
            End If
        End Set
    End Property
    Public Property ClassNumber() As String
        Get
            Return mstrClassNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrClassNumber = String.Empty
            Else
                mstrClassNumber = Value.Trim
            End If
        End Set
    End Property
    ''' <summary>
    ''' Length bounds for ClassNumber used by IsValidForInsertUpdateGen; "10.1" is exactly 4
    ''' characters, so it sits at the upper limit.
    ''' </summary>
    Friend Const mcintClassNumberMinLength As Integer = 1
    Friend Const mcintClassNumberMaxLength As Integer = 4

    Public Property BookValueAccountID() As String
        Get
            Return mstrBookValueAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrBookValueAccountID = String.Empty
            Else
                mstrBookValueAccountID = Value.Trim
            End If
        End Set
    End Property
    Public Property AccumulatedDepreciationAccountID() As String
        Get
            Return mstrAccumulatedDepreciationAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAccumulatedDepreciationAccountID = String.Empty
            Else
                mstrAccumulatedDepreciationAccountID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shared field checks for insert and update, run in order, returning False at the first
    ''' failure after recording one error, so at most one error is set per call. Each ID must be
    ''' empty or exactly 36 characters. Each of the two account IDs must also be non-empty, resolve
    ''' to an existing account, have a TypeCode found in "C" and be postable.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' An empty ID passes this format check, so RowID may be blank on a new record; a
        ' 35-character ID fails.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID")
            Return False
        End If
        If Len(mstrCCAScheduleID) <> 0 And Len(mstrCCAScheduleID) <> 36 Then
            glbError.SetError(4754, menmFields.CCAScheduleID, "CCAScheduleID")
            Return False
        End If
        ' Example: "1234" passes, "12345" fails this maximum check, and an empty class number
        ' fails the minimum check below.
        If Len(mstrClassNumber) > mcintClassNumberMaxLength Then
            glbError.SetError(3014, menmFields.ClassNumber, "ClassNumber")
            Return False
        End If
        If Len(mstrClassNumber) < mcintClassNumberMinLength Then
            glbError.SetError(4751, menmFields.ClassNumber, "ClassNumber")
            Return False
        End If
        If Len(mstrBookValueAccountID) <> 0 And Len(mstrBookValueAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.BookValueAccountID, "BookValueAccountID")
            Return False
        End If
        ' The length check above lets an empty ID through, so this separate check makes the book
        ' value account required.
        If mstrBookValueAccountID = String.Empty Then
            glbError.SetError(3033, menmFields.BookValueAccountID, "BookValueAccountID")
            Return False
        End If
        ' Only reached with a 36-character ID; a Nothing result from the lookup fails with its own
        ' error.
        Dim objTable As clsGXAccounts = GetBookValueAccount()
        If objTable Is Nothing Then
            glbError.SetError(3018, menmFields.BookValueAccountID, "BookValueAccountID")
            Return False
        End If
        ' InStr searches for TypeCode inside "C", so a TypeCode of "C" gives 1 and passes, while
        ' "A" gives 0 and fails.
        If InStr("C", objTable.TypeCode) = 0 Then
            glbError.SetError(4765, menmFields.BookValueAccountID, "BookValueAccountID")
            Return False
        End If
        If objTable.IsPostable = False Then
            glbError.SetError(4764, menmFields.BookValueAccountID, "BookValueAccountID")
            Return False
        End If
        ' The accumulated depreciation account goes through the same steps as the book value
        ' account: format, required, lookup, type, then postable.
        If Len(mstrAccumulatedDepreciationAccountID) <> 0 And Len(mstrAccumulatedDepreciationAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
            Return False
        End If
        If mstrAccumulatedDepreciationAccountID = String.Empty Then
            glbError.SetError(3033, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
            Return False
        End If
        Dim objAccumulatedDepreciation As clsGXAccounts = GetAccumulatedDepreciationAccount()
        If objAccumulatedDepreciation Is Nothing Then
            glbError.SetError(3018, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
            Return False
        End If
        If InStr("C", objAccumulatedDepreciation.TypeCode) = 0 Then
            glbError.SetError(4765, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
            Return False
        End If
        If objAccumulatedDepreciation.IsPostable = False Then
            glbError.SetError(4764, menmFields.AccumulatedDepreciationAccountID, "AccumulatedDepreciationAccountID")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deletion is keyed by CCAScheduleID. The schedule must exist, and no capital asset or
    ''' schedule-year row may reference it; a blocking table is reported by its description.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        If Not prvGXCCASchedule.Exists(mstrCCAScheduleID) Then
            glbError.SetError(3017)
            Return False
        End If
        'If anything uses mstrCCAScheduleID then it cannot be deleted
        If prvGXCapitalAssets.CountByCCAScheduleID(mstrCCAScheduleID) > 0 Then
            glbError.SetError(3016, menmFields.CCAScheduleID, _
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CapitalAssets))
            Return False
        End If
        'If anything uses mstrCCAScheduleID then it cannot be deleted
        If prvGXCCAScheduleYears.CountByCCAScheduleID(mstrCCAScheduleID) > 0 Then
            glbError.SetError(3016, menmFields.CCAScheduleID, _
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCAScheduleYears))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing without querying when no ID is set, otherwise the result of
    ''' prvGXAccounts.GetByKey; IsValidForInsertUpdateGen treats Nothing as a missing account.
    ''' </summary>
    Public Function GetBookValueAccount() As clsGXAccounts
        If mstrBookValueAccountID = String.Empty Then
            Return Nothing
        End If
        Return prvGXAccounts.GetByKey(mstrBookValueAccountID)
    End Function
    Public Function GetAccumulatedDepreciationAccount() As clsGXAccounts
        If mstrAccumulatedDepreciationAccountID = String.Empty Then
            Return Nothing
        End If
        Return prvGXAccounts.GetByKey(mstrAccumulatedDepreciationAccountID)
    End Function
    ''' <summary>
    ''' Key used to identify this record in lists; it is the CCAScheduleID alone, not RowID.
    ''' </summary>
    Public Function GetListKey() As String
        GetListKey = mstrCCAScheduleID
    End Function
    ''' <summary>
    ''' Shallow copy; every field is a String, which is immutable, so changing the copy's properties
    ''' leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As clsGXCCASchedule
        Return CType(Me.MemberwiseClone, clsGXCCASchedule)
    End Function
    ''' <summary>
    ''' Assigns the fields directly, so unlike the property setters these values are not trimmed;
    ''' RowID and CCAScheduleID stay empty.
    ''' </summary>
    Public Sub New(ByVal strClassNumber As String, _
    ByVal strBookValueAccountID As String, _
    ByVal strAccumulatedDepreciationAccountID As String)
        mstrClassNumber = strClassNumber
        mstrBookValueAccountID = strBookValueAccountID
        mstrAccumulatedDepreciationAccountID = strAccumulatedDepreciationAccountID
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The caller's flag and the class number must agree: with True the class number must be
    ''' "10.1", with False it must not be. Example: True with "8" fails, False with "10.1" fails,
    ''' True with "10.1" passes.
    ''' </summary>
    Private Function IsValidForInsertUpdate(ByVal blnTenPointOne As Boolean) As Boolean
        If blnTenPointOne And mstrClassNumber <> "10.1" Then
            glbError.SetError(114, menmFields.ClassNumber)
            Return False
        End If
        If Not blnTenPointOne And mstrClassNumber = "10.1" Then
            glbError.SetError(122, menmFields.ClassNumber)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs the shared checks, then the 10.1 rule, then uniqueness, stopping at the first failure.
    ''' </summary>
    Public Function IsValidForInsert(ByVal blnTenPointOne As Boolean) As Boolean
        Dim blnReturn As Boolean

        blnReturn = IsValidForInsertUpdateGen()
        If blnReturn = False Then
            Return False
        End If
        blnReturn = IsValidForInsertUpdate(blnTenPointOne)
        If blnReturn = False Then
            Return False
        End If
        ' Class "10.1" is exempt from uniqueness. Any other class number passes only when no other
        ' schedule, excluding this CCAScheduleID, already uses it, so two schedules cannot both be
        ' class "8".
        If mstrClassNumber = "10.1" OrElse prvGXCCASchedule.CountByClassNumberExcludeID(mstrClassNumber, mstrCCAScheduleID) <= 0 Then

        Else
            glbError.SetError(113, menmFields.ClassNumber)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Update runs the shared checks, the 10.1 rule and the class-number uniqueness check
    ''' done on insert.
    ''' </summary>
    Public Function IsValidForUpdate(ByVal blnTenPointOne As Boolean) As Boolean
        Dim blnReturn As Boolean
        blnReturn = IsValidForInsertUpdateGen()
        If blnReturn = False Then
            Return False
        End If
        blnReturn = IsValidForInsertUpdate(blnTenPointOne)
        If blnReturn = False Then
            Return False
        End If
        ' The same uniqueness test as insert, written as a failure condition; excluding this
        ' record's own CCAScheduleID lets an unchanged class number be saved again.
        If mstrClassNumber <> "10.1" AndAlso prvGXCCASchedule.CountByClassNumberExcludeID(mstrClassNumber, mstrCCAScheduleID) > 0 Then
            glbError.SetError(113, menmFields.ClassNumber)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Delete has no rules beyond IsValidForDeleteGen.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean
        If IsValidForDeleteGen() = False Then
            Return False
        End If
        Return True
    End Function

End Class
End Namespace
