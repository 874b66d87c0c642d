' Holds one benefit record as trimmed fields and checks it before it is saved or deleted, and
' serves a picker through the GARDENIA.IAEPickerData members. Each check reports failure by
' setting the shared glbError and returning False, and it stops at the first rule that fails.
' Insert and update run IsValidForInsertUpdateGen for lengths, key format, the expense account
' lookup and description uniqueness. They then run Validate for the cash-benefit account rule and
' DbCheck for the non-taxable rule. Deletion checks that the record exists and refuses while
' employee benefits or pay cheque details still refer to its BenefitID.
Imports System.Data.SqlServerCe

Friend Class clsGXBenefits
    Implements GARDENIA.IAEPickerData

    ''' <summary>
    ''' The property setters and the parameterless constructor keep the string fields trimmed and
    ''' never Nothing; the nine-argument constructor stores its string arguments as passed.
    ''' </summary>
    Protected mstrRowID As String
    Protected mstrBenefitID As String
    Protected mstrDescription As String
    Protected mstrT4Box As String
    Protected mstrRL1Box As String
    Protected mblnIsTaxable As Boolean
    Protected mstrExpenseAccountID As String
    Protected mblnHSF As Boolean
    Protected mblnWCB As Boolean
    Protected mblnIsActive As Boolean
    Protected mblnIncludeOnROEEarnings As Boolean

    ''' <summary>
    ''' Field identifiers handed to glbError.SetError so callers can tell which field failed;
    ''' IsValidForInsert compares glbError.ErrorField against these values to choose a more specific
    ''' message.
    ''' </summary>
    Friend Enum menmFields
        RowID = 105
        BenefitID = 106
        Description = 107
        T4Box = 108
        RL1Box = 109
        IsTaxable = 110
        ExpenseAccountID = 111
        HSF = 112
        WCB = 113
        IsActive = 114
        IncludeOnROEEarnings = 115
    End Enum

    ''' <summary>
    ''' Length bounds used by IsValidForInsertUpdateGen: a Description must have 1 to 50 characters,
    ''' while T4Box may be empty or up to 2 characters and RL1Box empty or up to 3.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintT4BoxMinLength As Integer = 0
    Friend Const mcintT4BoxMaxLength As Integer = 2
    Friend Const mcintRL1BoxMinLength As Integer = 0
    Friend Const mcintRL1BoxMaxLength As Integer = 3

    Public Property RowID() As String Implements GARDENIA.IAEPickerData.RowID
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes an empty string and any other value is trimmed, so a key of only
            ' spaces reads as empty and passes the length-0 case of the key check; the other
            ' string setters follow the same pattern.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property BenefitID() As String
        Get
            BenefitID = mstrBenefitID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrBenefitID = String.Empty
            Else
                mstrBenefitID = Value.Trim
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

    Public Property IsTaxable() As Boolean
        Get
            IsTaxable = mblnIsTaxable
        End Get
        Set(ByVal Value As Boolean)
            mblnIsTaxable = Value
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

    Public Property IsActive() As Boolean
        Get
            IsActive = mblnIsActive
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActive = Value
        End Set
    End Property

    Public Property IncludeOnROEEarnings() As Boolean
        Get
            IncludeOnROEEarnings = mblnIncludeOnROEEarnings
        End Get
        Set(ByVal Value As Boolean)
            mblnIncludeOnROEEarnings = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs the generic field rules in a fixed order and returns at the first failure, which leaves
    ''' that failure's code and field in glbError for the caller to inspect.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objGXB As clsGXBenefits = Nothing

        ' A key must be either empty or exactly 36 characters, the length of a hyphenated GUID
        ' string; a 32-character key without hyphens fails with GuidValueInvalid.
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If (Len(mstrBenefitID) <> 0) And (Len(mstrBenefitID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.BenefitID, "BenefitID", "", "")
            Return False
        End If

        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
            Return False
        End If

        If Len(mstrT4Box) > mcintT4BoxMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.T4Box, "T4Box", "", "")
            Return False
        End If

        If Len(mstrT4Box) < mcintT4BoxMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.T4Box, "T4Box", "", "")
            Return False
        End If

        If Len(mstrRL1Box) > mcintRL1BoxMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.RL1Box, "RL1Box", "", "")
            Return False
        End If

        If Len(mstrRL1Box) < mcintRL1BoxMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.RL1Box, "RL1Box", "", "")
            Return False
        End If

        If (Len(mstrExpenseAccountID) <> 0) And (Len(mstrExpenseAccountID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
            Return False
        End If

        ' The account is looked up only when one is named; an empty ExpenseAccountID is allowed
        ' here and is rejected for cash benefits later, in Validate.
        If Not mstrExpenseAccountID = String.Empty Then
            Dim objGXA As clsGXAccounts

            objGXA = GetExpenseAccount()

            If objGXA Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                Return False
            End If

            ' InStr searches for the account's TypeCode inside the literal "E", so a type code of
            ' "E" passes while a code such as "A" returns 0 and fails.
            If InStr("E", objGXA.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                Return False
            End If

            ' An account that is not postable is reported with the class-code error rather than
            ' the type-code error.
            If Not objGXA.IsPostable Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                Return False
            End If
        End If

        ' Uniqueness by description ignores a match with the same RowID, so an update that keeps
        ' its own description passes; a new record has an empty RowID, so any existing match
        ' fails.
        objGXB = prvGXBenefits.GetByDescription(mstrDescription)
        If Not objGXB Is Nothing Then
            If objGXB.RowID <> mstrRowID Then
                glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.Description, "Description", "", "")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deletion requires the record to exist and no dependent rows to reference its BenefitID; the
    ''' checks stop at the first blocker and report the dependent table's description.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        Dim blnConstraint As Boolean

        'Check Existence
        If Not prvGXBenefits.Exists(mstrBenefitID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        'foreign key constraints
        blnConstraint = prvGXEmployeeBenefits.CountByBenefitID(mstrBenefitID) > 0
        If blnConstraint Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.BenefitID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.EmployeeBenefits), "", "")
            Return False
        End If

        'foreign key constraints
        blnConstraint = prvGXPayChequeDetails.CountByBenefitID(mstrBenefitID) > 0
        If blnConstraint Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.BenefitID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails), "", "")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing when no account is named, otherwise whatever prvGXAccounts.GetByKey returns
    ''' for the key; IsValidForInsertUpdateGen treats a Nothing result as a missing foreign record.
    ''' </summary>
    Public Function GetExpenseAccount() As clsGXAccounts

        If mstrExpenseAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrExpenseAccountID)
        End If

    End Function

    ''' <summary>
    ''' Picker lists key their items by BenefitID, the same key AEToListItem uses.
    ''' </summary>
    Public Function GetListKey() As String Implements GARDENIA.IAEPickerData.GetListKey
        Return mstrBenefitID
    End Function

    ''' <summary>
    ''' MemberwiseClone copies every field value into a new instance, giving an editable copy that
    ''' keeps the same RowID and BenefitID.
    ''' </summary>
    Public Function Clone() As clsGXBenefits
        Return Me.MemberwiseClone
    End Function

    Public Sub New(ByVal strDescription As String, ByVal strT4Box As String, _
         ByVal strRL1Box As String, ByVal blnIsTaxable As Boolean, _
         ByVal strExpenseAccountID As String, ByVal blnHSF As Boolean, _
         ByVal blnWCB As Boolean, ByVal blnIsActive As Boolean, _
         ByVal blnIncludeOnROEEarnings As Boolean)

        ' Both keys start empty; RowID and BenefitID are set later through their properties.
        mstrRowID = String.Empty
        mstrBenefitID = String.Empty
        mstrDescription = String.Empty
        mstrT4Box = String.Empty
        mstrRL1Box = String.Empty
        mstrExpenseAccountID = String.Empty

        ' These assignments bypass the property setters, so the values are neither trimmed nor
        ' converted from Nothing.
        mstrDescription = strDescription
        mstrT4Box = strT4Box
        mstrRL1Box = strRL1Box
        mblnIsTaxable = blnIsTaxable
        mstrExpenseAccountID = strExpenseAccountID
        mblnHSF = blnHSF
        mblnWCB = blnWCB
        mblnIsActive = blnIsActive
        mblnIncludeOnROEEarnings = blnIncludeOnROEEarnings
    End Sub

    Public Sub New()
        mstrRowID = String.Empty
        mstrBenefitID = String.Empty
        mstrDescription = String.Empty
        mstrT4Box = String.Empty
        mstrRL1Box = String.Empty
        mstrExpenseAccountID = String.Empty
    End Sub

    ''' <summary>
    ''' When the generic rules fail, two generic Description errors are replaced with
    ''' benefit-specific messages, which works because glbError is read straight after it was set;
    ''' other errors are left as they are. Example: an empty Description fails the minimum length
    ''' and ends up as ErPrBenefitNameRequired.
    ''' </summary>
    Public Function IsValidForInsert(ByVal blnIsCashBenefit As Boolean) As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Select Case glbError.ErrorCode
                Case utlMsgBase.DatagenNew.StringTooSmallForField
                    If glbError.ErrorField = menmFields.Description Then
                        glbError.SetError(utlMsgBase.Payroll.ErPrBenefitNameRequired, menmFields.Description, "", "", "")
                    End If
                Case utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord
                    If glbError.ErrorField = menmFields.Description Then
                        glbError.SetError(utlMsgBase.Payroll.BenefitNameMustBeUnique, menmFields.Description, "", "", "")
                    End If
            End Select

            Return False
        End If

        ' Validate runs before DbCheck, so a cash benefit that lacks its account is reported ahead
        ' of any conflict in the tax flags.
        If Not Validate(blnIsCashBenefit) Then
            Return False
        End If

        If Not DbCheck() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Update applies exactly the insert rules; the RowID comparison in the uniqueness check is
    ''' what lets an existing record keep its own description.
    ''' </summary>
    Public Function IsValidForUpdate(ByVal blnIsCashBenefit As Boolean) As Boolean
        Return Me.IsValidForInsert(blnIsCashBenefit)
    End Function

    ''' <summary>
    ''' The picker's form of the insert and update checks: a benefit that names an expense account
    ''' is a cash benefit, as the benefit edit form reads it.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean Implements GARDENIA.IAEPickerData.IsValidForInsert
        ' The cash flag here is derived from whether an account is set, so Validate's
        ' missing-account rule cannot fail through this overload.
        Return IsValidForInsert(ExpenseAccountID <> "")
    End Function

    Public Function IsValidForUpdate() As Boolean Implements GARDENIA.IAEPickerData.IsValidForUpdate
        Return IsValidForUpdate(ExpenseAccountID <> "")
    End Function

    Public Function IsValidForDelete() As Boolean Implements GARDENIA.IAEPickerData.IsValidForDelete

        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Only a benefit the caller declares as cash requires an expense account; a non-cash benefit
    ''' may leave it empty.
    ''' </summary>
    Private Function Validate(ByVal blnIsCashBenefit As Boolean) As Boolean

        If blnIsCashBenefit And ExpenseAccountID = "" Then
            glbError.SetError(utlMsgBase.Payroll.ErPrPayTypeExpAcctRequired, menmFields.ExpenseAccountID, "", "", "")
            Return False
        End If

        Return True
    End Function

    Private Function DbCheck() As Boolean

        ' A non-taxable benefit must have no T4Box, no RL1Box, and both HSF and WCB off, while
        ' taxable benefits skip this rule. Example: IsTaxable False with T4Box "40" fails, and the
        ' error points at IsTaxable rather than at T4Box.
        If ((Not IsTaxable) And (Not T4Box = String.Empty)) Or _
                ((Not IsTaxable) And (Not RL1Box = String.Empty)) Or _
                ((Not IsTaxable) And HSF) Or _
                ((Not IsTaxable) And WCB) Then

            glbError.SetError(utlMsgBase.Payroll.ErPrNonTaxableBenefitTaxCode, menmFields.IsTaxable, "IsTaxable", "", "")
            Return False
        End If

        Return True
    End Function

    Public Function AEToListItem() As GARDENIA.AEListItemString Implements GARDENIA.IAEPickerData.AEToListItem
        ' The list item pairs BenefitID as its key with Description as its display text.
        Return New GARDENIA.AEListItemString(Me.BenefitID, Me.Description)
    End Function
End Class
