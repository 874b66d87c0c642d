' Holds one enterprise split, which pairs an account with an enterprise and a percentage, and
' decides whether the split may be inserted, updated or deleted. The properties normalise input as
' it is stored. IsValidForInsertUpdateGen then runs its checks in a fixed order and stops at the
' first failure, reporting a code and a menmFields value through glbError. GetAccount and
' GetEnterprise load the related records used by those checks. The account ID plus the enterprise
' ID act as the identity for both the delete existence check and GetListKey.
Namespace AEDB
Partial Friend Class clsGXEnterpriseSplits

    Protected mstrRowID As String = String.Empty
    Protected mstrAccountID As String = String.Empty
    Protected mstrEnterpriseID As String = String.Empty
    Protected mdecPercent As Decimal

    ''' <summary>
    ''' These inclusive bounds feed the Percent range check and are also passed as the two message
    ''' arguments of error 4752.
    ''' </summary>
    Friend Const mcdecPercentMinValue As Decimal = 0
    Friend Const mcdecPercentMaxValue As Decimal = 100


    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing is stored as an empty string and anything else is trimmed, so the length
            ' checks below measure " x " as 1 character; each string property here follows the
            ' same pattern.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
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

    Public Property EnterpriseID() As String
        Get
            Return mstrEnterpriseID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrEnterpriseID = String.Empty
            Else
                mstrEnterpriseID = Value.Trim
            End If
        End Set
    End Property

    Public Property Percent() As Decimal
        Get
            Return mdecPercent
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round with one digit uses round-half-to-even, so 12.35 is stored as 12.4 and
            ' 12.25 as 12.2.
            mdecPercent = Math.Round(Value, 1)
        End Set
    End Property

    ''' <summary>
    ''' The order matters because only the first failing rule reports an error. For example, a
    ''' malformed AccountID is reported with 4754 before its emptiness or existence is ever tested.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objType As clsGXAccounts

        ' The value passes when it is empty or exactly 36 characters long; a 35-character value
        ' fails. An empty RowID is allowed here.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            Call glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            Call glbError.SetError(4754, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        If mstrAccountID = String.Empty Then
            Call glbError.SetError(3033, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        ' The emptiness test above ensures this lookup really queries prvGXAccounts instead of
        ' short-circuiting to Nothing.
        objType = GetAccount()

        If objType Is Nothing Then
            Call glbError.SetError(3018, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        ' InStr returns 0 when TypeCode is not found in "EIJ". A code of "I" gives 2 and passes,
        ' while "V" gives 0 and fails.
        If InStr("EIJ", objType.TypeCode) = 0 Then
            Call glbError.SetError(4765, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        If Not objType.IsPostable Then
            Call glbError.SetError(4764, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        If Len(mstrEnterpriseID) <> 0 And Len(mstrEnterpriseID) <> 36 Then
            Call glbError.SetError(4754, menmFields.EnterpriseID, "EnterpriseID", "", "")
            Return False
        End If

        If mstrEnterpriseID = String.Empty Then
            Call glbError.SetError(3033, menmFields.EnterpriseID, "EnterpriseID", "", "")
            Return False
        End If

        If GetEnterprise() Is Nothing Then
            Call glbError.SetError(3018, menmFields.EnterpriseID, "EnterpriseID", "", "")
            Return False
        End If

        ' Because of the rounding setter, the value compared here already has one decimal place,
        ' so 100.04 has become 100.0 and passes.
        If mdecPercent < mcdecPercentMinValue Or mdecPercent > mcdecPercentMaxValue Then
            Call glbError.SetError(4752, menmFields.Percent, "Percent", mcdecPercentMinValue.ToString, mcdecPercentMaxValue.ToString)
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence is tested by the account and enterprise pair, not by RowID, which matches the
        ' composite list key.
        If Not prvGXEnterpriseSplits.Exists(mstrAccountID, mstrEnterpriseID) Then
            Call glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Without an account ID this returns Nothing without querying, which callers must treat as "no
    ''' account".
    ''' </summary>
    Public Function GetAccount() As clsGXAccounts

        If mstrAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrAccountID)
        End If

    End Function

    Public Function GetEnterprise() As clsGXEnterprises

        If mstrEnterpriseID = String.Empty Then
            Return Nothing
        Else
            Return prvGXEnterprises.GetByKey(mstrEnterpriseID)
        End If

    End Function

    Public Function GetListKey() As String

        ' For account A and enterprise E this yields "A,E".
        Return mstrAccountID & "," & mstrEnterpriseID

    End Function

    Public Function Clone() As clsGXEnterpriseSplits
        ' MemberwiseClone gives a shallow copy. Every field is a string or a Decimal, so the copy
        ' shares no mutable state with the original.
        Return DirectCast(Me.MemberwiseClone, clsGXEnterpriseSplits)
    End Function

    ''' <summary>
    ''' These numbers are passed to glbError.SetError to say which field failed.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 353
        AccountID = 354
        EnterpriseID = 355
        Percent = 356
    End Enum

End Class
End Namespace
