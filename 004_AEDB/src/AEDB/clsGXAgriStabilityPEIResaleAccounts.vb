' Represents one link between an account and a fiscal year, and checks it before insert, update or
' delete. The property setters store trimmed strings, and IsValidForInsertUpdateGen then checks
' each ID's length and looks up its parent record through prvGXAccounts and prvGXFiscalYears.
' Deletion is checked through prvGXAgriStabilityPEIResaleAccounts on the composite key of
' AccountID and FiscalYearID. Every failed check passes a numeric code and a menmFields value to
' glbError.SetError and returns False, so a caller reads the reason from glbError.
#Region ""

Option Explicit On
Option Strict On

Namespace AEDB
Friend Class clsGXAgriStabilityPEIResaleAccounts

    'Local variable(s) to hold property value(s)
    Protected mstrRowID As String = String.Empty
    Protected mstrAccountID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty

#Region " Properties "

    ''' <summary>
    ''' Each string setter here turns Nothing into an empty string and trims anything else, so "
    ''' abc " is stored as "abc" and later length checks see the trimmed text.
    ''' </summary>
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

    Public Property AccountID() As String
        Get
            Return (mstrAccountID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = value.Trim()
            End If
        End Set
    End Property

    Public Property FiscalYearID() As String
        Get
            Return (mstrFiscalYearID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrFiscalYearID = String.Empty
            Else
                mstrFiscalYearID = value.Trim()
            End If
        End Set
    End Property

#End Region

#Region " Validation "

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, so a single call reports at most
    ''' one error. Insert and update share this method unchanged.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        'This function does not verify uniqueness of primary keys or alternate keys.
        'That would require a visit to the DB.

        'Validate primary key(s)
        '-----------------------
        If Len(Me.mstrRowID) <> 0 And Len(Me.mstrRowID) <> 36 Then
            ' Reached when RowID is non-empty but not exactly 36 characters, for example 35; an
            ' empty RowID skips this check.
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        'Validate other column(s)
        '------------------------
        If Len(Me.mstrAccountID) <> 0 And Len(Me.mstrAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        ' AccountID is required. An empty value is reported with 3033 here, while a value of the
        ' wrong length has already failed above with 4754.
        If Me.mstrAccountID = String.Empty Then
            glbError.SetError(3033, menmFields.AccountID, "AccountID", "", "")
            Return False
        Else
            ' Loads the parent account, so this validation needs the account to be readable
            ' through prvGXAccounts.
            Dim clsParentItem As Object = Me.GetAccount()
            If clsParentItem Is Nothing Then
                glbError.SetError(3018, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If
            With CType(clsParentItem, AEDB.clsGXAccounts)
                ' InStr looks for TypeCode inside "V", so an account whose TypeCode is "V" passes,
                ' while "B" returns 0 and is rejected with 4765.
                If InStr("V", .TypeCode) = 0 Then
                    glbError.SetError(4765, menmFields.AccountID, "AccountID", "", "")
                    Return False
                End If
                ' The account must also be postable, or 4764 is reported.
                If .IsPostable = False Then
                    glbError.SetError(4764, menmFields.AccountID, "AccountID", "", "")
                    Return False
                End If
            End With
        End If
        If Len(Me.mstrFiscalYearID) <> 0 And Len(Me.mstrFiscalYearID) <> 36 Then
            glbError.SetError(4754, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If
        If Me.mstrFiscalYearID = String.Empty Then
            glbError.SetError(3033, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        Else
            ' FiscalYearID follows the same rules as AccountID: 36 characters, required, and it
            ' must resolve to an existing fiscal year.
            Dim clsParentItem As Object = Me.GetFiscalYear()
            If clsParentItem Is Nothing Then
                glbError.SetError(3018, menmFields.FiscalYearID, "FiscalYearID", "", "")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Delete is allowed only when a row with this AccountID and FiscalYearID pair already exists;
    ''' otherwise 3017 is reported.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Callable from Children
        ' Foreign Keys dependant on This:

        If prvGXAgriStabilityPEIResaleAccounts.Exists(Me.mstrAccountID, Me.mstrFiscalYearID) = False Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True
    End Function

#End Region

#Region " Relatives "

    Public Function GetAccount() As clsGXAccounts
        If Me.mstrAccountID = String.Empty Then Return Nothing
        Return prvGXAccounts.GetByKey(Me.mstrAccountID)
    End Function

    Public Function GetFiscalYear() As clsGXFiscalYears
        If Me.mstrFiscalYearID = String.Empty Then Return Nothing
        Return prvGXFiscalYears.GetByKey(Me.mstrFiscalYearID)
    End Function

#End Region

#Region " ListAndSearch "

    ''' <summary>
    ''' The list key joins the two IDs with a comma, for example "A" and "F" give "A,F".
    ''' </summary>
    Public Function GetListKey() As String
        Return Me.mstrAccountID & "," & Me.mstrFiscalYearID
    End Function

    ''' <summary>
    ''' MemberwiseClone is enough for a full copy because every field is a String, so the copy
    ''' shares nothing mutable.
    ''' </summary>
    Public Function Clone() As clsGXAgriStabilityPEIResaleAccounts

        Return CType(Me.MemberwiseClone, clsGXAgriStabilityPEIResaleAccounts)

    End Function

#End Region

#Region " Construction "

    ''' <summary>
    ''' Stores the arguments as given, with no Nothing handling and no trimming, unlike the property
    ''' setters.
    ''' </summary>
    Public Sub New(ByVal strAccountID As String, _
                   ByVal strFiscalYearID As String)
        MyBase.New()

        Me.mstrAccountID = strAccountID
        Me.mstrFiscalYearID = strFiscalYearID

    End Sub
    Public Sub New()
        MyBase.New()


    End Sub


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
    ''' Numbering starts at 61, so AccountID is 62 and FiscalYearID is 63; these values go to
    ''' glbError.SetError to identify the failing field.
    ''' </summary>
    Friend Enum menmFields
        RowID = 61
        AccountID
        FiscalYearID
    End Enum

#End Region

End Class
End Namespace
#End Region
