' Holds one benefit record in memory and checks it against length, key-format, account and
' reference rules before it is inserted, updated or deleted. Callers set the properties, then call
' IsValidForInsert, IsValidForUpdate or IsValidForDelete. Each returns False at the first failed
' rule after recording an error code and field through glbError, so the caller reads the reason
' from glbError rather than from the return value. Checks shared by insert and update live in
' IsValidForInsertUpdateGen, which IsValidForInsert wraps to swap some codes and add the
' cash-benefit rule. Account lookups, duplicate-description lookups and reference counts go
' through the prvGX providers.
Imports System.Data.SqlServerCe
Namespace AEDB
Class clsGXBenefits
    ''' <summary>
    ''' Backing fields start as empty strings and hold trimmed values when set through the
    ''' properties.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrBenefitID As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mstrT4Box As String = String.Empty
    Protected mstrRL1Box As String = String.Empty
    Protected mblnIsTaxable As Boolean
    Protected mstrExpenseAccountID As String = String.Empty
    Protected mblnHSF As Boolean
    Protected mblnWCB As Boolean
    Protected mblnIsActive As Boolean

    ''' <summary>
    ''' These are inclusive length bounds checked in IsValidForInsertUpdateGen; for example, a
    ''' 3-character T4Box exceeds the maximum of 2 and fails with code 3014.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintT4BoxMinLength As Integer = 0
    Friend Const mcintT4BoxMaxLength As Integer = 2
    Friend Const mcintRL1BoxMinLength As Integer = 0
    Friend Const mcintRL1BoxMaxLength As Integer = 1

    ''' <summary>
    ''' These are field identifiers passed to glbError.SetError so callers can tell which field
    ''' failed; IsValidForInsert compares glbError.ErrorField against them.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 109
        BenefitID = 110
        Description = 111
        T4Box = 112
        RL1Box = 113
        IsTaxable = 114
        ExpenseAccountID = 115
        HSF = 116
        WCB = 117
        IsActive = 118
    End Enum

    Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes an empty string and other values are trimmed, so "  ab " is stored
            ' as "ab"; every string property here follows the same rule.
            If Value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = Value.Trim
        End Set
    End Property

    Property BenefitID() As String
        Get
            Return mstrBenefitID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrBenefitID = String.Empty Else mstrBenefitID = Value.Trim
        End Set
    End Property

    Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing) Then mstrDescription = String.Empty Else mstrDescription = Value.Trim
        End Set
    End Property

    Property T4Box() As String
        Get
            Return mstrT4Box
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrT4Box = String.Empty Else mstrT4Box = Value.Trim
        End Set
    End Property

    Property RL1Box() As String
        Get
            Return mstrRL1Box
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrRL1Box = String.Empty Else mstrRL1Box = Value.Trim
        End Set
    End Property

    Property IsTaxable() As Boolean
        Get
            Return mblnIsTaxable
        End Get
        Set(ByVal Value As Boolean)
            mblnIsTaxable = Value
        End Set
    End Property

    Property ExpenseAccountID() As String
        Get
            Return mstrExpenseAccountID
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing) Then mstrExpenseAccountID = String.Empty Else mstrExpenseAccountID = Value.Trim
        End Set
    End Property

    Property HSF() As Boolean
        Get
            Return mblnHSF
        End Get
        Set(ByVal Value As Boolean)
            mblnHSF = Value
        End Set
    End Property

    Property WCB() As Boolean
        Get
            Return mblnWCB
        End Get
        Set(ByVal Value As Boolean)
            mblnWCB = Value
        End Set
    End Property

    Property IsActive() As Boolean
        Get
            Return mblnIsActive
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActive = Value
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim objGXBenefit As clsGXBenefits = Nothing
        Dim objGXAccount As clsGXAccounts
        '*** Rowid 
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        '*** BenefitsID
        If (Len(mstrBenefitID) <> 0) And (Len(mstrBenefitID) <> 36) Then
            glbError.SetError(4754, menmFields.BenefitID, "BenefitID", "", "")
            Return False
        End If
        '*** Description
        If (Len(mstrDescription) > mcintDescriptionMaxLength) Then
            glbError.SetError(3014, menmFields.Description, "Description", "", "")
            Return False
        End If
        ' The minimum of 1 means an empty Description fails here with 4751, which IsValidForInsert
        ' then turns into 3369.
        If (Len(mstrDescription) < mcintDescriptionMinLength) Then
            glbError.SetError(4751, menmFields.Description, "Description", "", "")
            Return False
        End If
        '*** T4 Box
        If (Len(mstrT4Box) > mcintT4BoxMaxLength) Then
            glbError.SetError(3014, menmFields.T4Box, "T4Box", "", "")
            Return False
        End If
        If (Len(mstrT4Box) < mcintT4BoxMinLength) Then
            glbError.SetError(4751, menmFields.T4Box, "T4Box", "", "")
            Return False
        End If
        '*** RL1 Box
        If (Len(mstrRL1Box) > mcintRL1BoxMaxLength) Then
            glbError.SetError(3014, menmFields.RL1Box, "RL1Box", "", "")
            Return False
        End If
        If (Len(mstrRL1Box) < mcintRL1BoxMinLength) Then
            glbError.SetError(4751, menmFields.RL1Box, "RL1Box", "", "")
            Return False
        End If

        '*** ExpenseAccountID 

        If (Len(mstrExpenseAccountID) <> 0) And (Len(mstrExpenseAccountID) <> 36) Then
            glbError.SetError(4754, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
            Return False
        End If
        ' Account checks run only when an ID is given and its format has already passed; a
        ' well-formed ID with no matching account gives 3018.
        If mstrExpenseAccountID <> String.Empty Then
            objGXAccount = GetExpenseAccount()
            If objGXAccount Is Nothing Then
                glbError.SetError(3018, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                Return False
            End If

            ' InStr searches for TypeCode inside the literal "E", so a TypeCode of "E" returns 1
            ' and passes, while "A" returns 0 and fails with 4765.
            If InStr("E", objGXAccount.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                Return False
            End If
            If (Not objGXAccount.IsPostable) Then
                glbError.SetError(4764, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                Return False
            End If
        End If

        ' Descriptions must be unique. A found record with the same RowID is this record itself
        ' and passes, while any other RowID fails with 4876.
        objGXBenefit = prvGXBenefits.GetByDescription(mstrDescription)
        If Not objGXBenefit Is Nothing Then
            If objGXBenefit.RowID <> mstrRowID Then
                glbError.SetError(4876, menmFields.Description, "Description", "", "")
                Return False
            End If
        End If

        Return True

    End Function
    ''' <summary>
    ''' Checks run in order and the first failure wins. The benefit must exist (3017), and then it
    ''' must not be referenced by employee benefits or pay cheque details (3016, with the blocking
    ''' table's description as the message argument).
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXBenefits.Exists(mstrBenefitID) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        If prvGXEmployeeBenefits.CountByBenefitID(mstrBenefitID) > 0 Then
            glbError.SetError(3016, menmFields.BenefitID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.EmployeeBenefits), "", "")
            Return False
        End If

        If prvGXPayChequeDetails.CountByBenefitID(mstrBenefitID) > 0 Then
            glbError.SetError(3016, menmFields.BenefitID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails), "", "")
            Return False
        End If

        Return True

    End Function



#Region " Other Methods "
    ''' <summary>
    ''' With no account ID set, this returns Nothing without a lookup; otherwise it returns whatever
    ''' prvGXAccounts.GetByKey finds, and validation treats Nothing as a missing account.
    ''' </summary>
    Public Function GetExpenseAccount() As clsGXAccounts

        If mstrExpenseAccountID = String.Empty Then Return Nothing
        Return prvGXAccounts.GetByKey(mstrExpenseAccountID)

    End Function
    Public Function GetListKey() As String
        Return mstrBenefitID
    End Function
    ''' <summary>
    ''' MemberwiseClone makes a shallow copy; because every field is a string or a Boolean,
    ''' assigning to the copy's properties leaves this instance unchanged.
    ''' </summary>
    Public Function Clone() As clsGXBenefits
        Return MemberwiseClone()
    End Function
    ''' <summary>
    ''' Arguments are stored as given, without the trimming or Nothing-to-empty conversion that the
    ''' property setters apply, and RowID and BenefitID are left empty.
    ''' </summary>
    Public Sub New(strDescription As String, strT4Box As String, strRL1Box As String, blnIsTaxable As Boolean, strExpenseAccountID As String,
                    blnHSF As Boolean, blnWCB As Boolean, blnIsActive As Boolean)

        mstrDescription = strDescription
        mstrT4Box = strT4Box
        mstrRL1Box = strRL1Box
        mblnIsTaxable = blnIsTaxable
        mstrExpenseAccountID = strExpenseAccountID
        mblnHSF = blnHSF
        mblnWCB = blnWCB
        mblnIsActive = blnIsActive
    End Sub
    Public Sub New()
    End Sub

    Public Function IsValidForInsert(ByVal blnIsCashBenefit As Boolean) As Boolean


        If Not IsValidForInsertUpdateGen() Then
            ' Generic codes are replaced with Description-specific ones, but only when the failing
            ' field is Description: 4876 becomes 4874 and 4751 becomes 3369. Other fields keep
            ' their original code.
            Select Case glbError.ErrorCode
                Case 4876

                    If glbError.ErrorField = menmFields.Description Then
                        glbError.SetError(4874, menmFields.Description, "", "", "")
                    End If

                Case 4751

                    If glbError.ErrorField = menmFields.Description Then
                        glbError.SetError(3369, menmFields.Description, "", "", "")
                    End If
            End Select

            Return False
        End If

        ' The cash-benefit rule runs only after all generic checks have passed.
        If Not Validate(blnIsCashBenefit) Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Updates apply exactly the insert rules, including the duplicate-description check that
    ''' accepts the record's own RowID.
    ''' </summary>
    Public Function IsValidForUpdate(ByVal blnIsCashBenefit As Boolean) As Boolean
        Return IsValidForInsert(blnIsCashBenefit)
    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then Return False
        Return True

    End Function

    ''' <summary>
    ''' A cash benefit needs an expense account, so blnIsCashBenefit True with an empty
    ''' ExpenseAccountID records 675. Non-cash benefits always pass.
    ''' </summary>
    Private Function Validate(ByVal blnIsCashBenefit As Boolean) As Boolean
        If blnIsCashBenefit And ExpenseAccountID = "" Then

            glbError.SetError(675, menmFields.ExpenseAccountID, "", "", "")
            Return False


        End If
        Return True

    End Function

#End Region

End Class
End Namespace
