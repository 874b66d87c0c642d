''' <summary>
''' Represents one account of a chart of accounts, with its linked accounts and its tax and report
''' settings, and decides whether it may be inserted, updated, renumbered or deleted. Insert and
''' update run DbCheck, then UserCheck, then IsValidForInsertUpdateGen. Delete checks IsMandatory
''' first, then scans every table that refers to the account. Each check stops at the first failure,
''' records one error through glbError.SetError and returns False, so callers read the reason from
''' glbError. Related records come from the prvGX and mgrGX lookups, and every display and report
''' string is built from AccountNumber split into a base and a two-digit sub part.
''' </summary>
Friend Class clsGXAccounts
    Implements IComparable

#Region "Custom"
    ''' <summary>
    ''' The last two digits of an account number are its sub-account part, and the first digit picks
    ''' the category. For example, 410305 is base 4103, sub 05, in the income band.
    ''' </summary>
    Friend Const mcintAccountNumberMinValue As Integer = 100000
    Friend Const mcintAccountNumberMaxValue As Integer = 599999
    Friend Const mcintDescriptionMinLength As Integer = 1
    ''' <summary>
    ''' Description may hold 1 to 50 characters after trimming. Through IsValidForInsert, UserCheck
    ''' has already rejected a blank description before the length checks run.
    ''' </summary>
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintQuantityLabelMinLength As Integer = 0
    ''' <summary>
    ''' QuantityLabel is optional. DbCheck allows a non-empty label only on postable accounts of
    ''' type E, I, Q or V.
    ''' </summary>
    Friend Const mcintQuantityLabelMaxLength As Integer = 10
    Friend Const mcdecPercentBusinessMinValue As Decimal = 0
    Friend Const mcdecPercentBusinessMaxValue As Decimal = 100
    Friend Const mcdecPercentBusinessMinValueIncomeExpense As Decimal = 1
    Friend Const mcintCashFlowSectionsMinLength As Integer = 0
    ''' <summary>
    ''' CashFlowSections is only length-checked here. DbCheck allows a non-empty value only on
    ''' accounts of class D, S or P.
    ''' </summary>
    Friend Const mcintCashFlowSectionsMaxLength As Integer = 50
    Friend Const mcintNextChequeNumberMinValue As Integer = 0
    ''' <summary>
    ''' NextChequeNumber may hold at most eight digits, and DbCheck allows a nonzero value only on
    ''' postable B or R accounts.
    ''' </summary>
    Friend Const mcintNextChequeNumberMaxValue As Integer = 99999999

    ''' <summary>
    ''' Backing field for AccountSelected only. No validation in this class reads it.
    ''' </summary>
    Private mstrAccountSelected As String

#End Region

#Region "Properties Generated"
    ''' <summary>
    ''' Every string property setter turns Nothing into String.Empty and trims the value. The
    ''' String.Empty comparisons in validation rely on this.
    ''' </summary>
    Protected mstrRowID As String
    ''' <summary>
    ''' IsValidForInsertUpdateGen compares this RowID with the RowID of any stored account that has
    ''' the same account number. An update must therefore keep the stored RowID to pass the
    ''' uniqueness check.
    ''' </summary>
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = Value.Trim
        End Set
    End Property

    Protected mstrAccountID As String
    ''' <summary>
    ''' AccountID is the key other records use to point at this account. GetByKey lookups, the
    ''' reference counts in IsValidForDeleteGen, the mandatory settings comparisons and GetListKey
    ''' all use it.
    ''' </summary>
    Public Property AccountID() As String
        Get
            AccountID = mstrAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrAccountID = String.Empty Else mstrAccountID = Value.Trim
        End Set
    End Property

    Protected mintAccountNumber As Integer
    ''' <summary>
    ''' The setter stores any value. The 100000 to 599999 range is enforced only during validation.
    ''' AccountNumberBase and AccountNumberSub both write through this property.
    ''' </summary>
    Public Property AccountNumber() As Integer
        Get
            AccountNumber = mintAccountNumber
        End Get
        Set(ByVal Value As Integer)
            mintAccountNumber = Value
        End Set
    End Property

    Protected mstrDescription As String
    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrDescription = String.Empty Else mstrDescription = Value.Trim
        End Set
    End Property

    Protected mstrClassCode As String
    ''' <summary>
    ''' ClassCode letters tested in this class: D and S are postable, P is a parent that may own
    ''' sub-accounts, and H and T count as header or total. The value must also exist in the
    ''' AccountClass static list.
    ''' </summary>
    Public Property ClassCode() As String
        Get
            ClassCode = mstrClassCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrClassCode = String.Empty Else mstrClassCode = Value.Trim
        End Set
    End Property

    Protected mstrTypeCode As String
    ''' <summary>
    ''' TypeCode decides which optional fields DbCheck allows. For example, only postable B or R
    ''' accounts may carry a cheque number, and only postable V accounts may carry a commodity type.
    ''' </summary>
    Public Property TypeCode() As String
        Get
            TypeCode = mstrTypeCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrTypeCode = String.Empty Else mstrTypeCode = Value.Trim
        End Set
    End Property

    Protected mstrParentAccountID As String
    ''' <summary>
    ''' DbCheck requires this to be set exactly when ClassCode is S. IsValidForInsertUpdateGen
    ''' requires the account it names to exist and to be of class P.
    ''' </summary>
    Public Property ParentAccountID() As String
        Get
            ParentAccountID = mstrParentAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrParentAccountID = String.Empty Else mstrParentAccountID = Value.Trim
        End Set
    End Property

    Protected mstrQuantityLabel As String
    Public Property QuantityLabel() As String
        Get
            QuantityLabel = mstrQuantityLabel
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrQuantityLabel = String.Empty Else mstrQuantityLabel = Value.Trim
        End Set
    End Property

    Protected mstrInventoryAccountID As String
    Public Property InventoryAccountID() As String
        Get
            InventoryAccountID = mstrInventoryAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrInventoryAccountID = String.Empty Else mstrInventoryAccountID = Value.Trim
        End Set
    End Property

    Protected mstrInventoryAdjustmentAccountID As String
    ''' <summary>
    ''' UserCheck requires this on postable V accounts and forbids it on every other account. The
    ''' account it names must be postable and of type J.
    ''' </summary>
    Public Property InventoryAdjustmentAccountID() As String
        Get
            InventoryAdjustmentAccountID = mstrInventoryAdjustmentAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrInventoryAdjustmentAccountID = String.Empty Else mstrInventoryAdjustmentAccountID = Value.Trim
        End Set
    End Property

    Protected mstrPersonalAccountID As String
    Public Property PersonalAccountID() As String
        Get
            PersonalAccountID = mstrPersonalAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrPersonalAccountID = String.Empty Else mstrPersonalAccountID = Value.Trim
        End Set
    End Property

    Protected mdecPercentBusiness As Decimal
    Public Property PercentBusiness() As Decimal
        Get
            PercentBusiness = mdecPercentBusiness
        End Get
        Set(ByVal Value As Decimal)
            ' Rounds to 2 decimals using Math.Round's default midpoint rule (to even). For
            ' example, 12.345 becomes 12.34.
            mdecPercentBusiness = Math.Round(Value, 2)
        End Set
    End Property

    Protected mstrGSTUsed As String
    Public Property GSTUsed() As String
        Get
            GSTUsed = mstrGSTUsed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrGSTUsed = String.Empty Else mstrGSTUsed = Value.Trim
        End Set
    End Property

    Protected mstrPSTUsed As String
    ''' <summary>
    ''' Follows the same rules as GSTUsed, but is checked against the TaxUsePST static list.
    ''' </summary>
    Public Property PSTUsed() As String
        Get
            PSTUsed = mstrPSTUsed
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrPSTUsed = String.Empty Else mstrPSTUsed = Value.Trim
        End Set
    End Property

    Protected mstrT2042CodeID As String
    Public Property T2042CodeID() As String
        Get
            T2042CodeID = mstrT2042CodeID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrT2042CodeID = String.Empty Else mstrT2042CodeID = Value.Trim
        End Set
    End Property

    Protected mstrT1163CodeID As String
    ''' <summary>
    ''' Follows the same rules as T2042CodeID, but resolves through GetT1163Code.
    ''' </summary>
    Public Property T1163CodeID() As String
        Get
            T1163CodeID = mstrT1163CodeID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrT1163CodeID = String.Empty Else mstrT1163CodeID = Value.Trim
        End Set
    End Property

    Protected mstrCashFlowSections As String
    Public Property CashFlowSections() As String
        Get
            CashFlowSections = mstrCashFlowSections
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrCashFlowSections = String.Empty Else mstrCashFlowSections = Value.Trim
        End Set
    End Property

    Protected mintFMPROFarmPlanSection As Integer
    ''' <summary>
    ''' Zero means no section, and validation then skips the static-list lookup. A nonzero value is
    ''' allowed only on E or N accounts of class D, S or P.
    ''' </summary>
    Public Property FMPROFarmPlanSection() As Integer
        Get
            FMPROFarmPlanSection = mintFMPROFarmPlanSection
        End Get
        Set(ByVal Value As Integer)
            mintFMPROFarmPlanSection = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing is stored as 0, and 0 means no value in validation. The getter therefore never
    ''' returns Nothing.
    ''' </summary>
    Public Property FMPROFarmPlanSectionNullable() As System.Nullable(Of Integer)
        Get
            FMPROFarmPlanSectionNullable = mintFMPROFarmPlanSection
        End Get
        Set(ByVal Value As System.Nullable(Of Integer))
            If Value.HasValue Then mintFMPROFarmPlanSection = Value.Value Else mintFMPROFarmPlanSection = 0
        End Set
    End Property

    Protected mstrExpenseCategory As String
    ''' <summary>
    ''' Empty means no category. A non-empty value must exist in the ExpenseCategory static list and
    ''' is allowed only on postable E accounts.
    ''' </summary>
    Public Property ExpenseCategory() As String
        Get
            ExpenseCategory = mstrExpenseCategory
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then mstrExpenseCategory = String.Empty Else mstrExpenseCategory = Value.Trim
        End Set
    End Property

    Protected mintNextChequeNumber As Integer
    Public Property NextChequeNumber() As Integer
        Get
            NextChequeNumber = mintNextChequeNumber
        End Get
        Set(ByVal Value As Integer)
            mintNextChequeNumber = Value
        End Set
    End Property

    Protected mintAgriStabilityCommodityType As Integer
    ''' <summary>
    ''' Zero means none. A nonzero value must exist in the AgriStabilityCommodityType static list
    ''' and is allowed only on postable V accounts. UsesInventoryDetail and AllowTransfer both read
    ''' this value.
    ''' </summary>
    Public Property AgriStabilityCommodityType() As Integer
        Get
            AgriStabilityCommodityType = mintAgriStabilityCommodityType
        End Get
        Set(ByVal Value As Integer)
            mintAgriStabilityCommodityType = Value
        End Set
    End Property
    ''' <summary>
    ''' Works like FMPROFarmPlanSectionNullable: Nothing is stored as 0, and the getter never
    ''' returns Nothing.
    ''' </summary>
    Public Property AgriStabilityCommodityTypeNullable() As System.Nullable(Of Integer)
        Get
            AgriStabilityCommodityTypeNullable = mintAgriStabilityCommodityType
        End Get
        Set(ByVal Value As System.Nullable(Of Integer))
            If Value.HasValue Then mintAgriStabilityCommodityType = Value.Value Else mintAgriStabilityCommodityType = 0
        End Set
    End Property

    Protected mblnIsActive As Boolean
    Public Property IsActive() As Boolean
        Get
            IsActive = mblnIsActive
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActive = Value
        End Set
    End Property

    Protected mblnIncludeOnGSTLine101 As Boolean
    Public Property IncludeOnGSTLine101() As Boolean
        Get
            IncludeOnGSTLine101 = mblnIncludeOnGSTLine101
        End Get
        Set(ByVal Value As Boolean)
            mblnIncludeOnGSTLine101 = Value
        End Set
    End Property

    ''' <summary>
    ''' These values are passed to glbError.SetError as field identifiers. RowID is 7 and each later
    ''' member adds 1, so inserting or reordering members renumbers every field after it.
    ''' </summary>
    Friend Enum menmFields
        ''' <summary>
        ''' With RowID at 7, TypeCode is 12 and IncludeOnGSTLine101 is 29. DbCheck's sub-account
        ''' rule passes the literal 12, which matches TypeCode only while this member order holds.
        ''' </summary>
        RowID = 7
        AccountID
        AccountNumber
        Description
        ClassCode
        TypeCode
        ParentAccountID
        QuantityLabel
        InventoryAccountID
        InventoryAdjustmentAccountID
        PersonalAccountID
        PercentBusiness
        GSTUsed
        PSTUsed
        T2042CodeID
        T1163CodeID
        CashFlowSections
        FMPROFarmPlanSection
        ExpenseCategory
        NextChequeNumber
        AgriStabilityCommodityType
        IsActive
        IncludeOnGSTLine101
    End Enum

#End Region

#Region "Validity Checks Generated"
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. Each failure records a single
    ''' error in glbError and returns False.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' Receives the stored account, if any, that already uses this account number. It is filled
        ' only after every field check has passed.
        Dim objList As clsGXAccounts

        objList = Nothing

        ' ID fields must be either empty or exactly 36 characters long. The content is not parsed.
        ' Len treats Nothing as 0.
        If Len(mstrRowID) <> 0 And Not Len(mstrRowID) = 36 Then
            ' For example, a 35-character RowID fails with field identifier 7, while an empty one
            ' passes. Every ID field below goes through the same test before any lookup by that
            ' ID.
            Call glbError.SetError(-1175107497,
             menmFields.RowID,
             "RowID")
            Return False
        ElseIf Len(mstrAccountID) <> 0 And Not Len(mstrAccountID) = 36 Then
            Call glbError.SetError(-1175107497,
             menmFields.AccountID,
             "AccountID")
            Return False
        ElseIf mintAccountNumber < mcintAccountNumberMinValue Or mintAccountNumber > mcintAccountNumberMaxValue Then
            ' The bounds are passed as text for the message. For example, 99999 fails with the
            ' arguments "100000" and "599999".
            Call glbError.SetError(-272612277,
             menmFields.AccountNumber,
             "AccountNumber",
             mcintAccountNumberMinValue.ToString, mcintAccountNumberMaxValue.ToString)
            Return False
        ElseIf Len(mstrDescription) > mcintDescriptionMaxLength Then
            Call glbError.SetError(1183093767,
             Me.mcintQuantityLabelMaxLength,
             "Description")
            Return False
        ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
            ' Through IsValidForInsert this branch cannot be reached, because UserCheck has
            ' already failed on a blank description. It applies only when this method runs without
            ' UserCheck before it.
            Call glbError.SetError(-474765871,
             Me.mcintQuantityLabelMaxLength,
             "Description")
            Return False
        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountClass, mstrClassCode) = False Then
            ' StExists checks the code against the AccountClass static list. By the time this
            ' runs, DbCheck has already used ClassCode and TypeCode in its consistency rules.
            Call glbError.SetError(-1443298289,
             menmFields.ClassCode,
             "ClassCode")
            Return False
        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountType, mstrTypeCode) = False Then
            Call glbError.SetError(-1443298289,
             menmFields.TypeCode,
             "TypeCode")
            Return False
        ElseIf Len(mstrParentAccountID) <> 0 And Not Len(mstrParentAccountID) = 36 Then
            Call glbError.SetError(-1175107497,
             menmFields.ParentAccountID,
             "ParentAccountID")
            Return False
        End If

        ' The lookup runs only after the length check above has passed. A parent must exist and be
        ' of class "P".
        If mstrParentAccountID <> String.Empty Then
            ' GetParentAccount looks the ID up with prvGXAccounts.GetByKey. A well-formed ID that
            ' matches no account yields Nothing, which fails with 888933933.
            Dim objParentAccount As clsGXAccounts = GetParentAccount()
            If objParentAccount Is Nothing Then
                Call glbError.SetError(888933933,
                    menmFields.ParentAccountID,
                    "ParentAccountID")
                Return False
            ElseIf objParentAccount.ClassCode <> "P" Then
                ' A parent that exists but is not of class P fails with 7373719. The same code is
                ' used below for a linked account that is not postable.
                Call glbError.SetError(7373719,
                    menmFields.ParentAccountID,
                    "ParentAccountID")
                Return False
            End If
        End If

        ' Checks resume here only after the parent lookup. The order of these groups decides which
        ' error is reported when several fields are wrong at once.
        If Len(mstrQuantityLabel) > mcintQuantityLabelMaxLength Then
            Call glbError.SetError(1183093767,
             menmFields.QuantityLabel,
             "QuantityLabel")
            Return False
        ElseIf Len(mstrQuantityLabel) < mcintQuantityLabelMinLength Then
            Call glbError.SetError(-474765871,
             menmFields.QuantityLabel,
             "QuantityLabel")
            Return False
        ElseIf Len(mstrInventoryAccountID) <> 0 And Not Len(mstrInventoryAccountID) = 36 Then
            Call glbError.SetError(-1175107497,
             menmFields.InventoryAccountID,
             "InventoryAccountID")
            Return False
        End If

        ' InStr looks for the other account's TypeCode inside the allowed letters. Here only "V"
        ' passes; the adjustment check accepts "J", and the personal check accepts "D" or "P". The
        ' linked account must also be postable (class "D" or "S").
        If mstrInventoryAccountID <> String.Empty Then
            ' The lookup runs only after the ID has passed the 36-character test just above, so a
            ' malformed ID never reaches GetByKey.
            Dim objInventoryAccount As clsGXAccounts = GetInventoryAccount()
            If objInventoryAccount Is Nothing Then
                Call glbError.SetError(888933933,
                    menmFields.InventoryAccountID,
                    "InventoryAccountID")
                Return False
            ElseIf InStr("V", objInventoryAccount.TypeCode) = 0 Then
                ' For example, a linked account of type J fails here with 1296435713, even if it
                ' is postable.
                Call glbError.SetError(1296435713,
                    menmFields.InventoryAccountID,
                    "InventoryAccountID")
                Return False
            ElseIf Not objInventoryAccount.IsPostable Then
                Call glbError.SetError(7373719,
                    menmFields.InventoryAccountID,
                    "InventoryAccountID")
                Return False
            End If
        End If

        If Len(mstrInventoryAdjustmentAccountID) <> 0 And Not Len(mstrInventoryAdjustmentAccountID) = 36 Then
            Call glbError.SetError(-1175107497,
             menmFields.InventoryAdjustmentAccountID,
             "InventoryAdjustmentAccountID")
            Return False
        End If

        If mstrInventoryAdjustmentAccountID <> String.Empty Then
            ' Applies the same three steps as the inventory link: the account must exist, must be
            ' of type J, and must be postable.
            Dim objInventoryAdjustmentAccount As clsGXAccounts = GetInventoryAdjustmentAccount()
            If objInventoryAdjustmentAccount Is Nothing Then
                Call glbError.SetError(888933933,
                    menmFields.InventoryAdjustmentAccountID,
                    "InventoryAdjustmentAccountID")
                Return False
            ElseIf InStr("J", objInventoryAdjustmentAccount.TypeCode) = 0 Then
                Call glbError.SetError(1296435713,
                    menmFields.InventoryAdjustmentAccountID,
                    "InventoryAdjustmentAccountID")
                Return False
            ElseIf Not objInventoryAdjustmentAccount.IsPostable Then
                Call glbError.SetError(7373719,
                    menmFields.InventoryAdjustmentAccountID,
                    "InventoryAdjustmentAccountID")
                Return False
            End If
        End If

        If Len(mstrPersonalAccountID) <> 0 And Not Len(mstrPersonalAccountID) = 36 Then
            Call glbError.SetError(-1175107497,
             menmFields.PersonalAccountID,
             "PersonalAccountID")
            Return False
        End If

        If mstrPersonalAccountID <> String.Empty Then
            ' Both D and P types pass InStr("DP", ...) here. UserCheck separately ties the
            ' required type to this account's number band.
            Dim objPersonalAccount As clsGXAccounts = GetPersonalAccount()
            If objPersonalAccount Is Nothing Then
                Call glbError.SetError(888933933,
                    menmFields.PersonalAccountID,
                    "PersonalAccountID")
                Return False
            ElseIf InStr("DP", objPersonalAccount.TypeCode) = 0 Then
                Call glbError.SetError(1296435713,
                    menmFields.PersonalAccountID,
                    "PersonalAccountID")
                Return False
            ElseIf Not objPersonalAccount.IsPostable Then
                Call glbError.SetError(7373719,
                    menmFields.PersonalAccountID,
                    "PersonalAccountID")
                Return False
            End If
        End If

        ' PercentBusiness has already been rounded to two decimals by its setter, unless it was
        ' set through the parameterized constructor.
        If mdecPercentBusiness < mcdecPercentBusinessMinValue Or
                 mdecPercentBusiness > mcdecPercentBusinessMaxValue Then
            Call glbError.SetError(-272612277,
             menmFields.PercentBusiness,
             "PercentBusiness",
             mcdecPercentBusinessMinValue.ToString, mcdecPercentBusinessMaxValue.ToString)
            Return False
        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrGSTUsed) = False Then
            ' DbCheck has already rejected an empty GSTUsed or PSTUsed, because only a non-empty
            ' value or "N" passes there. These lookups therefore see non-empty codes.
            Call glbError.SetError(-1443298289,
             menmFields.GSTUsed,
             "GSTUsed")
            Return False
        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUsePST, mstrPSTUsed) = False Then
            Call glbError.SetError(-1443298289,
             menmFields.PSTUsed,
             "PSTUsed")
            Return False
        ElseIf Len(mstrT2042CodeID) <> 0 And Not Len(mstrT2042CodeID) = 36 Then
            Call glbError.SetError(-1175107497,
             menmFields.T2042CodeID,
             "T2042CodeID")
            Return False
        ElseIf mstrT2042CodeID <> String.Empty AndAlso (GetT2042Code() Is Nothing) Then
            ' AndAlso keeps GetT2042Code from running when the ID is empty. Because this is an
            ' ElseIf after the length test, the lookup also runs only for 36-character IDs.
            Call glbError.SetError(888933933,
                menmFields.T2042CodeID,
                "T2042CodeID")
            Return False
        ElseIf Len(mstrT1163CodeID) <> 0 And Not Len(mstrT1163CodeID) = 36 Then
            Call glbError.SetError(-1175107497,
             menmFields.T1163CodeID,
             "T1163CodeID")
            Return False
        ElseIf mstrT1163CodeID <> String.Empty AndAlso (GetT1163Code() Is Nothing) Then
            Call glbError.SetError(888933933,
                menmFields.T1163CodeID,
                "T1163CodeID")
            Return False
        ElseIf Len(mstrCashFlowSections) > mcintCashFlowSectionsMaxLength Then
            Call glbError.SetError(1183093767,
             menmFields.CashFlowSections,
             "CashFlowSections")
            Return False
        ElseIf Len(mstrCashFlowSections) < mcintCashFlowSectionsMinLength Then
            Call glbError.SetError(-474765871,
             menmFields.CashFlowSections,
             "CashFlowSections")
            Return False
        ElseIf mintFMPROFarmPlanSection <> 0 AndAlso mgrGXStatic.StExists(mgrGXStatic.genmIStatic.FMPROFarmPlanSection, mintFMPROFarmPlanSection) = False Then
            ' AndAlso skips the lookup for a zero section. StExists is called here with the
            ' integer list, unlike the string lists above.
            Call glbError.SetError(-1443298289,
             menmFields.FMPROFarmPlanSection,
             "FMPROFarmPlanSection")
            Return False
        ElseIf mstrExpenseCategory <> String.Empty AndAlso mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ExpenseCategory, mstrExpenseCategory) = False Then
            Call glbError.SetError(-1443298289,
             menmFields.ExpenseCategory,
             "ExpenseCategory")
            Return False
        ElseIf mintNextChequeNumber < mcintNextChequeNumberMinValue Or mintNextChequeNumber > mcintNextChequeNumberMaxValue Then
            ' Negative values fail here. DbCheck has already required zero unless the account is a
            ' postable B or R account.
            Call glbError.SetError(-272612277,
             menmFields.NextChequeNumber,
             "NextChequeNumber",
             mcintNextChequeNumberMinValue.ToString, mcintNextChequeNumberMaxValue.ToString)
            Return False
        ElseIf mintAgriStabilityCommodityType <> 0 AndAlso mgrGXStatic.StExists(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, mintAgriStabilityCommodityType) = False Then
            ' As with the farm plan section, a zero commodity type skips the lookup against the
            ' integer static list.
            Call glbError.SetError(-1443298289,
             menmFields.AgriStabilityCommodityType,
             "AgriStabilityCommodityType")
            Return False
        End If

        ' An account number must be unique. Another record with the same number and a different
        ' RowID fails the check. On update, the record's own row matches its RowID and passes.
        objList = prvGXAccounts.GetByAccountNumber(mintAccountNumber)

        ' For example, inserting a new 410305 while a stored account already has that number fails
        ' with 591887139, because the stored RowID differs from this one.
        If objList IsNot Nothing AndAlso objList.RowID <> mstrRowID Then
            Call glbError.SetError(591887139,
             menmFields.AccountNumber,
             "AccountNumber")
            Return False
        End If

        ' Reaching here means every field check and the uniqueness check passed, and this method
        ' recorded no error.
        Return True

    End Function

    ''' <summary>
    ''' The account must exist by AccountID, and nothing may still refer to it. The first reference
    ''' found ends the check, and the error names that table, so the order of branches decides which
    ''' table is reported. Every table that holds an account reference needs its own branch here.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' A missing account fails without a field identifier, before any reference count is taken.
        If prvGXAccounts.Exists(mstrAccountID) = False Then
            Call glbError.SetError(-1498521962)
            Return False
        ElseIf prvGXAccounts.CountByInventoryAccountID(mstrAccountID) > 0 Then
            ' The first four counts look for other accounts that point at this one as their
            ' inventory, personal, parent or adjustment account. All four report the Accounts
            ' table.
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts))
            Return False
        ElseIf prvGXAccounts.CountByPersonalAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts))
            Return False
        ElseIf prvGXAccounts.CountByParentAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts))
            Return False
        ElseIf prvGXAccounts.CountByInventoryAdjustmentAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts))
            Return False
        ElseIf prvGXTransactionDetails.CountByAccountID(mstrAccountID) > 0 Then
            ' From here, each branch counts rows in another table, and the error names the table
            ' counted in that branch.
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails))
            Return False
        ElseIf prvGXDeductions.CountByExpenseAccountID(mstrAccountID) > 0 Then
            ' Four Deductions columns are checked in turn. A reference in any of them reports the
            ' Deductions table.
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions))
            Return False
        ElseIf prvGXDeductions.CountByIncomeAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions))
            Return False
        ElseIf prvGXDeductions.CountByLiabilityAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions))
            Return False
        ElseIf prvGXDeductions.CountByEmployerShareExpenseAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions))
            Return False
        ElseIf prvGXEmployees.CountByVacationPayExpenseAccountID(mstrAccountID) > 0 Then
            ' One Employees column is checked, then five PayrollSettings columns. The table
            ' reported follows the branch that finds the first reference.
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Employees))
            Return False
        ElseIf prvGXPayrollSettings.CountByVacationPayLiabilityAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings))
            Return False
        ElseIf prvGXPayrollSettings.CountByWCBAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings))
            Return False
        ElseIf prvGXPayrollSettings.CountByHSFAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings))
            Return False
        ElseIf prvGXPayrollSettings.CountByAdvancesAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings))
            Return False
        ElseIf prvGXPayrollSettings.CountByChequingAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings))
            Return False
        ElseIf prvGXBenefits.CountByExpenseAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Benefits))
            Return False
        ElseIf prvGXPayTypes.CountByExpenseAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayTypes))
            Return False
        ElseIf prvGXContacts.CountByDefaultExpenseAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Contacts))
            Return False
        ElseIf prvGXContacts.CountByDefaultIncomeAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Contacts))
            Return False
        ElseIf prvGXCCASchedule.CountByBookValueAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCASchedule))
            Return False
        ElseIf prvGXCCASchedule.CountByAccumulatedDepreciationAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCASchedule))
            Return False
        ElseIf prvGXCapitalAssets.CountByPersonalDrawingAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CapitalAssets))
            Return False
        ElseIf prvGXPreferences.CountByChequingAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences))
            Return False
        ElseIf prvGXPreferences.CountByPOSBankAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByRetainedEarningsAccountID(mstrAccountID) > 0 Then
            ' IsValidForDelete has already refused any account that IsMandatory matches against
            ' the loaded settings. These eleven branches count stored settings rows directly.
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByCurrentEarningsAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByCapitalGainsAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByCapitalLossAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByAccountsReceivableAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByGSTReceivedAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByPSTPaidAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByAccountsPayableAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByDepreciationExpenseAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByGSTPaidAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXMandatoryAccountSettings.CountByPSTReceivedAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings))
            Return False
        ElseIf prvGXBankRecSettings.CountByBankAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecSettings))
            Return False
        ElseIf prvGXFMPROImportAccountSettings.CountByAccountID(mstrAccountID) > 0 Then
            ' One FMPROImportAccountSettings column and ten FMPROImportSaleSettings columns
            ' follow. The sale settings branches all report the same table, so their order among
            ' themselves does not change the message.
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportAccountSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleDeduction4AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountByInventoryAdjustmentAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleRebate2AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleRebate1AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleDeduction5AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleDeduction3AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleDeduction2AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleDeduction1AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountByAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountBySaleDeduction6AccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings))
            Return False
        ElseIf prvGXMemorizedTransactions.CountByBankAccountID(mstrAccountID) > 0 Then
            ' Memorized transactions are checked by bank account, and their detail rows by
            ' account.
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactions))
            Return False
        ElseIf prvGXMemorizedTransactionDetails.CountByAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactionDetails))
            Return False
        ElseIf prvGXBankRecs.CountByBankAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecs))
            Return False
        ElseIf prvGXAgriStabilityPEIResaleAccounts.CountByAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts))
            Return False
        ElseIf prvGXOldBankRecTransactionDetails.CountByAccountID(mstrAccountID) > 0 Then
            Call glbError.SetError(-505307653,
                menmFields.AccountID,
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.OldBankRecTransactionDetails))
            Return False
        End If

        ' True means the account exists and none of the counted columns refers to it.
        Return True

    End Function

#End Region

#Region "Class Methods Generated"

    ''' <summary>
    ''' Returns Nothing when no ID is set. Validation treats a Nothing result as a missing record.
    ''' </summary>
    Public Function GetParentAccount() As clsGXAccounts

        If mstrParentAccountID = String.Empty Then
            GetParentAccount = Nothing
        Else
            GetParentAccount = prvGXAccounts.GetByKey(mstrParentAccountID)
        End If

    End Function

    ''' <summary>
    ''' Follows the same pattern as GetParentAccount: it returns Nothing when no ID is set, and
    ''' otherwise the GetByKey result, which is also Nothing when no account matches. Validation and
    ''' UsesInventoryDetail both call it.
    ''' </summary>
    Public Function GetInventoryAccount() As clsGXAccounts

        If mstrInventoryAccountID = String.Empty Then
            GetInventoryAccount = Nothing
        Else
            GetInventoryAccount = prvGXAccounts.GetByKey(mstrInventoryAccountID)
        End If

    End Function

    ''' <summary>
    ''' Same pattern. Validation requires the account it returns to be postable and of type J.
    ''' </summary>
    Public Function GetInventoryAdjustmentAccount() As clsGXAccounts

        If mstrInventoryAdjustmentAccountID = String.Empty Then
            GetInventoryAdjustmentAccount = Nothing
        Else
            GetInventoryAdjustmentAccount = prvGXAccounts.GetByKey(mstrInventoryAdjustmentAccountID)
        End If

    End Function

    ''' <summary>
    ''' Same pattern. UserCheck reads the returned account's TypeCode to match it against this
    ''' account's number band.
    ''' </summary>
    Public Function GetPersonalAccount() As clsGXAccounts

        If mstrPersonalAccountID = String.Empty Then
            GetPersonalAccount = Nothing
        Else
            GetPersonalAccount = prvGXAccounts.GetByKey(mstrPersonalAccountID)
        End If

    End Function

    ''' <summary>
    ''' Returns a clsGXT2042Codes record from prvGXT2042Codes rather than an account. Validation
    ''' only tests the result for Nothing.
    ''' </summary>
    Public Function GetT2042Code() As clsGXT2042Codes

        If mstrT2042CodeID = String.Empty Then
            GetT2042Code = Nothing
        Else
            GetT2042Code = prvGXT2042Codes.GetByKey(mstrT2042CodeID)
        End If

    End Function

    ''' <summary>
    ''' Same as GetT2042Code, but reads prvGXT1163Codes.
    ''' </summary>
    Public Function GetT1163Code() As clsGXT1163Codes

        If mstrT1163CodeID = String.Empty Then
            GetT1163Code = Nothing
        Else
            GetT1163Code = prvGXT1163Codes.GetByKey(mstrT1163CodeID)
        End If

    End Function

    ''' <summary>
    ''' The key is the AccountID, so two instances of the same stored account produce the same key.
    ''' </summary>
    Public Function GetListKey() As String

        GetListKey = mstrAccountID

    End Function

    ''' <summary>
    ''' MemberwiseClone copies fields one level deep. The clone and the original share the same
    ''' mobjAccountBalance object.
    ''' </summary>
    Public Function Clone() As clsGXAccounts

        Return CType(Me.MemberwiseClone, clsGXAccounts)

    End Function

    ''' <summary>
    ''' Fields are assigned directly, bypassing the property setters. Strings passed here are not
    ''' trimmed, Nothing is kept, and PercentBusiness is not rounded.
    ''' </summary>
    Public Sub New(
                   ByVal intAccountNumber As Integer,
                   ByVal strDescription As String,
                   ByVal strClassCode As String,
                   ByVal strTypeCode As String,
                   ByVal strParentAccountID As String,
                   ByVal strQuantityLabel As String,
                   ByVal strInventoryAccountID As String,
                   ByVal strInventoryAdjustmentAccountID As String,
                   ByVal strPersonalAccountID As String,
                   ByVal decPercentBusiness As Decimal,
                   ByVal strGSTUsed As String,
                   ByVal strPSTUsed As String,
                   ByVal strT2042CodeID As String,
                   ByVal strT1163CodeID As String,
                   ByVal strCashFlowSections As String,
                   ByVal intFMPROFarmPlanSection As Integer,
                   ByVal strExpenseCategory As String,
                   ByVal intNextChequeNumber As Integer,
                   ByVal intAgriStabilityCommodityType As Integer,
                   ByVal blnIsActive As Boolean,
                   ByVal blnIncludeOnGSTLine101 As Boolean
                  )

        ' These defaults are overwritten below for every field except RowID and AccountID. A
        ' Nothing argument therefore stays Nothing, while RowID and AccountID start empty.
        mstrRowID = String.Empty
        mstrAccountID = String.Empty
        mstrDescription = String.Empty
        mstrParentAccountID = String.Empty
        mstrQuantityLabel = String.Empty
        mstrInventoryAccountID = String.Empty
        mstrInventoryAdjustmentAccountID = String.Empty
        mstrPersonalAccountID = String.Empty
        mstrT2042CodeID = String.Empty
        mstrT1163CodeID = String.Empty
        mstrCashFlowSections = String.Empty

        ' Fields not listed here, such as mobjAccountBalance and mstrAccountSelected, keep their
        ' default Nothing.
        mintAccountNumber = intAccountNumber
        mstrDescription = strDescription
        mstrClassCode = strClassCode
        mstrTypeCode = strTypeCode
        mstrParentAccountID = strParentAccountID
        mstrQuantityLabel = strQuantityLabel
        mstrInventoryAccountID = strInventoryAccountID
        mstrInventoryAdjustmentAccountID = strInventoryAdjustmentAccountID
        mstrPersonalAccountID = strPersonalAccountID
        mdecPercentBusiness = decPercentBusiness
        mstrGSTUsed = strGSTUsed
        mstrPSTUsed = strPSTUsed
        mstrT2042CodeID = strT2042CodeID
        mstrT1163CodeID = strT1163CodeID
        mstrCashFlowSections = strCashFlowSections
        mintFMPROFarmPlanSection = intFMPROFarmPlanSection
        mstrExpenseCategory = strExpenseCategory
        mintNextChequeNumber = intNextChequeNumber
        mintAgriStabilityCommodityType = intAgriStabilityCommodityType
        mblnIsActive = blnIsActive
        mblnIncludeOnGSTLine101 = blnIncludeOnGSTLine101

    End Sub

    ''' <summary>
    ''' ClassCode, TypeCode, GSTUsed, PSTUsed and ExpenseCategory are left Nothing here. VB's = and
    ''' Len treat Nothing as an empty string, so comparisons with String.Empty still hold.
    ''' </summary>
    Public Sub New()

        ' Numeric fields start at 0 and booleans at False, so a new instance fails the
        ' AccountNumber range check until a number is set.
        mstrRowID = String.Empty
        mstrAccountID = String.Empty
        mstrDescription = String.Empty
        mstrParentAccountID = String.Empty
        mstrQuantityLabel = String.Empty
        mstrInventoryAccountID = String.Empty
        mstrInventoryAdjustmentAccountID = String.Empty
        mstrPersonalAccountID = String.Empty
        mstrT2042CodeID = String.Empty
        mstrT1163CodeID = String.Empty
        mstrCashFlowSections = String.Empty

    End Sub

#End Region

#Region "Validity Checks Not Generated"
    ''' <summary>
    ''' Runs in a fixed order and stops at the first failure: DbCheck first (cross-field rules by
    ''' class and type), then UserCheck (business rules and enterprise splits), then the generated
    ''' field checks. This means ClassCode and TypeCode are only checked against the static lists
    ''' after the consistency rules have used them.
    ''' </summary>
    Public Function IsValidForInsert(Optional lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean

        If DbCheck() = False Then Return False
        ' Passing no list, or an empty one, skips the enterprise split checks in UserCheck.
        If UserCheck(lstSplits) = False Then Return False
        If IsValidForInsertUpdateGen() = False Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Update applies the same rules as insert. The duplicate-number check tells the two cases
    ''' apart through RowID.
    ''' </summary>
    Public Function IsValidForUpdate(Optional lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean

        Return IsValidForInsert(lstSplits)

    End Function

    ''' <summary>
    ''' Mandatory accounts are refused before any reference scan, whether or not other records use
    ''' them.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        ' IsMandatory reads mgrGXMandatoryAccountSettings.Settings, so the settings must be loaded
        ' before delete validation runs. A mandatory account fails with 764345196 and no field
        ' identifier.
        If IsMandatory Then
            Call glbError.SetError(764345196)
            Return False
        ElseIf IsValidForDeleteGen() = False Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Holds rules that depend on several fields at once: the adjustment account against the type,
    ''' the personal account against PercentBusiness, the personal account's type against the number
    ''' band, and the enterprise splits.
    ''' </summary>
    Private Function UserCheck(ByVal lstSplits As List(Of clsGXEnterpriseSplits)) As Boolean

        ' A Decimal starts at 0, so the total is simply the sum of the split percentages.
        Dim decTotal As Decimal

        ' UserCheck runs before IsValidForInsertUpdateGen, so a blank description is reported with
        ' this error rather than the generated minimum-length one.
        If Description.Length = 0 Then
            ' Only the field identifier is passed here, with no field name text, unlike most
            ' errors in this class.
            Call glbError.SetError(-903631249, menmFields.Description)
            Return False
        ElseIf TypeCode = "V" And IsPostable = True AndAlso InventoryAdjustmentAccountID.Length = 0 Then
            ' Together with the next branch, this requires an adjustment account exactly on
            ' postable V accounts. For example, a postable V account with no adjustment account
            ' fails with -1553406931, and a class H account of type V that has one fails with
            ' 180593744.
            Call glbError.SetError(-1553406931)
            Return False
        ElseIf Not (TypeCode = "V" And IsPostable = True) AndAlso InventoryAdjustmentAccountID.Length <> 0 Then
            Call glbError.SetError(180593744)
            Return False
        ElseIf TypeCode = "E" And IsPostable = True Or TypeCode = "I" And IsPostable = True Then
            ' For postable income and expense accounts, PercentBusiness decides whether a personal
            ' account is needed. At 100 there must be none, 0 is rejected, and any value between
            ' them needs one. For example, account 412000 at 75 percent needs a personal account.
            If PercentBusiness = 100 And PersonalAccountID <> String.Empty Then
                ' And binds tighter than Or in VB, so the enclosing test reads as postable E or
                ' postable I. At 100 with no personal account, none of the three inner branches is
                ' taken, and the account passes.
                Call glbError.SetError(-2010531468,
                                       menmFields.PersonalAccountID,
                                       "PersonalAccountID")
                Return False
            ElseIf PercentBusiness = 0 Then
                Call glbError.SetError(-2010531468,
                                       menmFields.PercentBusiness,
                                       "PercentBusiness")
                Return False
            ElseIf PercentBusiness < 100 Then
                If PersonalAccountID = String.Empty Then
                    Call glbError.SetError(-134089802,
                                           menmFields.PersonalAccountID)
                    Return False
                ElseIf GetPersonalAccount() IsNot Nothing Then
                    ' GetPersonalAccount runs a second lookup here, which finds the same account
                    ' as the test above.
                    Dim strPersonalType As String = GetPersonalAccount.TypeCode
                    ' The category comes from the account number band, not from TypeCode. An
                    ' income-band account needs a personal account of type "P", and an
                    ' expense-band account needs one of type "D".
                    If AccountCategory = mgrGXStatic.genmAccountCategory.Income And strPersonalType <> "P" Then
                        Call glbError.SetError(-470800843)
                        Return False
                    ElseIf AccountCategory = mgrGXStatic.genmAccountCategory.Expense And strPersonalType <> "D" Then
                        Call glbError.SetError(-470800843)
                        Return False
                    End If
                End If
            End If
        End If

        ' Split checks run only when a non-empty list is passed. A zero-percent split is reported
        ' before the total is checked. Splits whose enterprise is not found still fail the check,
        ' but are not named in the message.
        If lstSplits IsNot Nothing AndAlso lstSplits.Count <> 0 Then
            ' ZeroPercentage records that at least one split is 0. EntsWithZero collects the names
            ' of those zero splits whose enterprise is found.
            Dim ZeroPercentage As Boolean = False
            Dim EntsWithZero As String = String.Empty
            Dim strChar As String = ", "

            For Each moEntSplits As clsGXEnterpriseSplits In lstSplits
                ' For example, splits of 60 and 40 total 100 and pass, while 60 and 50 total 110
                ' and fail below with -1316125975.
                decTotal = decTotal + moEntSplits.Percent
                If moEntSplits.Percent = 0 Then
                    ZeroPercentage = True
                    ' The enterprise is looked up only for zero splits, so that it can be named in
                    ' the message.
                    Dim objEnterprise As clsGXEnterprises = moEntSplits.GetEnterprise
                    If objEnterprise IsNot Nothing Then
                        EntsWithZero = EntsWithZero + objEnterprise.Description + ", "
                    End If
                End If
            Next

            If ZeroPercentage = True Then
                ' Trim with these characters strips every leading and trailing comma and space,
                ' not just the last separator. For example, "Cattle, Grain, " becomes "Cattle,
                ' Grain".
                Dim arrChars() As Char = strChar.ToCharArray
                EntsWithZero = EntsWithZero.Trim(arrChars)
                ' The joined names are passed as the message argument. If no zero split had an
                ' enterprise that could be found, the argument is an empty string.
                Call glbError.SetError(1247865518, EntsWithZero)
                Return False
            End If

            ' The total may be anywhere from 0 to 100 inclusive, so splits that add up to less
            ' than 100 are accepted.
            If decTotal < 0 Or decTotal > 100 Then
                ' Negative split percentages can pull the total below 0, which also fails here.
                Call glbError.SetError(-1316125975, 382)
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Decides which fields may be filled for each combination of ClassCode, TypeCode and
    ''' postability, so blank or zero values pass on accounts that may not use a field. Every
    ''' failure uses error -2010531468 with the offending field, so only the first rule broken is
    ''' reported.
    ''' </summary>
    Private Function DbCheck() As Boolean

        ' Checks in this function share one shape: a field may only be set when the account has
        ' one of the listed class and type combinations, and otherwise must be empty, zero or "N".
        ' This first one requires a sub-account (class "S") to have a parent, and forbids a parent
        ' on every other class.
        If (ClassCode = "S" And ParentAccountID <> String.Empty) = False _
            And (ClassCode <> "S" And ParentAccountID = String.Empty) = False Then
            ' Each rule is written as negated allowed cases joined by And, so it fails only when
            ' none of them holds. For example, class S with a parent passes, class D with a parent
            ' fails, and class S without a parent fails.
            Call glbError.SetError(-2010531468,
                                menmFields.ParentAccountID,
                                "ParentAccountID")
            Return False
        ElseIf (TypeCode = "E" And IsPostable = True) = False _
           And (TypeCode = "I" And IsPostable = True) = False _
           And (TypeCode = "Q" And IsPostable = True) = False _
           And (TypeCode = "V" And IsPostable = True) = False _
           And (QuantityLabel.Length = 0) = False Then
            ' For example, a class H account of type E with the label "kg" fails here, while a
            ' postable Q account with the same label passes.
            Call glbError.SetError(-2010531468,
                                menmFields.QuantityLabel,
                                "QuantityLabel")
            Return False
        ElseIf (TypeCode = "E" And IsPostable = True And PercentBusiness >= 0) = False _
            And (TypeCode = "I" And IsPostable = True And PercentBusiness >= 0) = False _
            And (PercentBusiness = 0) = False Then
            Call glbError.SetError(-2010531468,
                                   menmFields.PercentBusiness,
                                   "PercentBusiness")
            Return False
        ElseIf (TypeCode = "E" And IsPostable = True And GSTUsed <> String.Empty) = False _
            And (TypeCode = "I" And IsPostable = True And GSTUsed <> String.Empty) = False _
            And (TypeCode = "C" And IsPostable = True And GSTUsed <> String.Empty) = False _
            And GSTUsed <> "N" Then
            ' An empty GSTUsed fails on every account, because each allowed case needs a non-empty
            ' value or "N". For example, a class H account with "Y" fails, and the same account
            ' with "N" passes.
            Call glbError.SetError(-2010531468,
                                   menmFields.GSTUsed,
                                   "GSTUsed")
            Return False
        ElseIf (TypeCode = "E" And IsPostable = True And PSTUsed <> String.Empty) = False _
            And (TypeCode = "I" And IsPostable = True And PSTUsed <> String.Empty) = False _
            And (TypeCode = "C" And IsPostable = True And PSTUsed <> String.Empty) = False _
            And PSTUsed <> "N" Then
            Call glbError.SetError(-2010531468,
                                   menmFields.PSTUsed,
                                   "PSTUsed")
            Return False
        ElseIf (TypeCode = "E" And IsPostable = True) = False _
            And (TypeCode = "I" And IsPostable = True) = False _
            And (T2042CodeID = String.Empty) = False Then
            Call glbError.SetError(-2010531468,
                                   menmFields.T2042CodeID,
                                   "T2042CodeID")
            Return False
        ElseIf (TypeCode = "E" And IsPostable = True) = False _
            And (TypeCode = "I" And IsPostable = True) = False _
            And (T1163CodeID = String.Empty) = False Then
            Call glbError.SetError(-2010531468,
                                   menmFields.T1163CodeID,
                                   "T1163CodeID")
            Return False
        ElseIf IsPostableOrPrimary = False _
            And CashFlowSections <> String.Empty Then
            ' IsPostableOrPrimary covers classes D, S and P, so header and total accounts must
            ' leave CashFlowSections empty.
            Call glbError.SetError(-2010531468,
                                   menmFields.CashFlowSections,
                                   "CashFlowSections")
            Return False
        ElseIf (TypeCode = "E" And IsPostableOrPrimary = True) = False _
            And (TypeCode = "N" And IsPostableOrPrimary = True) = False _
            And FMPROFarmPlanSection <> 0 Then
            ' Class P counts here as well, so a class P account of type E may carry a farm plan
            ' section. The QuantityLabel rule above does not allow class P.
            Call glbError.SetError(-2010531468,
                                   menmFields.FMPROFarmPlanSection,
                                   "FMPROFarmPlanSection")
            Return False
        ElseIf (TypeCode = "E" And IsPostable = True) = False _
            And ExpenseCategory <> String.Empty Then
            ' Only postable E accounts may name an expense category. Every other account must
            ' leave it empty.
            Call glbError.SetError(-2010531468,
                                   menmFields.ExpenseCategory,
                                   "ExpenseCategory")
            Return False
        ElseIf (TypeCode = "B" And IsPostable = True And NextChequeNumber >= 0) = False _
            And (TypeCode = "R" And IsPostable = True And NextChequeNumber >= 0) = False _
            And NextChequeNumber <> 0 Then
            ' On a postable B or R account, a value of 0 or more passes, and every other account
            ' must hold 0. For example, a postable B account at -1 fails here, before the range
            ' check in IsValidForInsertUpdateGen runs.
            Call glbError.SetError(-2010531468,
                                   menmFields.NextChequeNumber,
                                   "NextChequeNumber")
            Return False
        ElseIf (TypeCode = "V" And IsPostable = True) = False _
            And AgriStabilityCommodityType <> 0 Then
            ' The field name text here is "CommodityType", not the property name used elsewhere.
            Call glbError.SetError(-2010531468,
                                   menmFields.AgriStabilityCommodityType,
                                   "CommodityType")
            Return False
        ElseIf ClassCode = "S" AndAlso (GetParent() Is Nothing OrElse TypeCode <> GetParent.TypeCode) Then
            ' GetParent finds the account at base × 100, which must exist and have this account's
            ' TypeCode. The literal 12 equals menmFields.TypeCode. For example, sub-account 410305
            ' of type E fails if 410300 is of type I. GetParent runs a second time when the first
            ' call finds an account.
            Call glbError.SetError(-2010531468,
                                   12,
                                   "Sub TypeCode")
            Return False

        End If

        Return True

    End Function

#End Region

#Region "RALNENOR Custom Property: AccountSelected"
    ''' <summary>
    ''' Stored exactly as given, without the trimming or Nothing-to-empty mapping of the generated
    ''' properties.
    ''' </summary>
    Public Property AccountSelected() As String
        Get
            AccountSelected = mstrAccountSelected
        End Get
        Set(ByVal Value As String)
            mstrAccountSelected = Value
        End Set
    End Property
#End Region
#Region "RALNENOR Custom Property: AccountNumberBase"
    ''' <summary>
    ''' Integer division drops the last two digits: 410305 gives 4103. Setting the base replaces the
    ''' whole number, so 4200 gives 420000 and the sub part is lost. Set Base before Sub.
    ''' </summary>
    Public Property AccountNumberBase() As Integer
        Get
            AccountNumberBase = Me.AccountNumber \ 100
        End Get
        Set(ByVal Value As Integer)
            ' For example, 6000 gives 600000, which then fails the range check during validation.
            Me.AccountNumber = Value * 100
        End Set
    End Property
#End Region
#Region "RALNENOR Custom Property: AccountNumberSub"
    ''' <summary>
    ''' Mod keeps the last two digits: 410305 gives 5. Setting Sub keeps the base, so 7 turns 410305
    ''' into 410307. Value is not limited to 0–99, so 150 gives 410450.
    ''' </summary>
    Public Property AccountNumberSub() As Integer
        Get
            AccountNumberSub = Me.AccountNumber Mod 100
        End Get
        Set(ByVal Value As Integer)
            Me.AccountNumber = Me.AccountNumber - Me.AccountNumber Mod 100 + Value
        End Set
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: AccountCategory"
    ''' <summary>
    ''' Category follows the account number band: 1xxxxx assets, 2xxxxx liabilities, 3xxxxx equity,
    ''' 4xxxxx income, 5xxxxx expense. A number outside 100000–599999 matches no branch and returns
    ''' the enum's value 0.
    ''' </summary>
    Public ReadOnly Property AccountCategory() As mgrGXStatic.genmAccountCategory
        Get
            ' UserCheck and IsValidForRenumber compare this result, and DefaultColumn maps it to a
            ' column letter.
            If Me.AccountNumber >= mcintAccountNumberMinValue And Me.AccountNumber <= 199999 Then
                AccountCategory = mgrGXStatic.genmAccountCategory.Assets
            ElseIf Me.AccountNumber >= 200000 And Me.AccountNumber <= 299999 Then
                AccountCategory = mgrGXStatic.genmAccountCategory.Liabilities
            ElseIf Me.AccountNumber >= 300000 And Me.AccountNumber <= 399999 Then
                AccountCategory = mgrGXStatic.genmAccountCategory.Equity
            ElseIf Me.AccountNumber >= 400000 And Me.AccountNumber <= 499999 Then
                AccountCategory = mgrGXStatic.genmAccountCategory.Income
            ElseIf Me.AccountNumber >= 500000 And Me.AccountNumber <= mcintAccountNumberMaxValue Then
                AccountCategory = mgrGXStatic.genmAccountCategory.Expense
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: DefaultColumn"
    ''' <summary>
    ''' Assets and expense accounts give "D". Every other category gives "C", including the value
    ''' returned for out-of-range numbers.
    ''' </summary>
    Public ReadOnly Property DefaultColumn() As String
        Get
            Select Case AccountCategory
                Case mgrGXStatic.genmAccountCategory.Assets,
                     mgrGXStatic.genmAccountCategory.Expense
                    DefaultColumn = "D"
                Case Else
                    DefaultColumn = "C"
            End Select
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: IsHeaderTotal"
    Public ReadOnly Property IsHeaderTotal() As Boolean
        Get
            ' True for class H or T only. IsPostable and IsPostableOrPrimary never include these
            ' classes.
            IsHeaderTotal = Me.ClassCode = "H" Or Me.ClassCode = "T"
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: IsPostable"
    Public ReadOnly Property IsPostable() As Boolean
        Get
            ' True for class D or S. DbCheck combines this with TypeCode to decide which optional
            ' fields an account may hold, and every linked account must pass it too.
            IsPostable = Me.ClassCode = "D" Or Me.ClassCode = "S"
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: IsUserPostable"
    ''' <summary>
    ''' When settings are loaded, the receivables, payables and current earnings accounts are
    ''' excluded. Without settings this falls back to IsPostable.
    ''' </summary>
    Public ReadOnly Property IsUserPostable() As Boolean
        Get
            If mgrGXMandatoryAccountSettings.Settings Is Nothing Then
                IsUserPostable = Me.IsPostable
            Else
                IsUserPostable = Me.IsPostable _
                    And Me.AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID _
                    And Me.AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID _
                    And Me.AccountID <> mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: IsPostableExcludeCurrent"
    ''' <summary>
    ''' Same as IsUserPostable, but only the current earnings account is excluded.
    ''' </summary>
    Public ReadOnly Property IsPostableExcludeCurrent() As Boolean
        Get
            If mgrGXMandatoryAccountSettings.Settings Is Nothing Then
                IsPostableExcludeCurrent = Me.IsPostable
            Else
                IsPostableExcludeCurrent = Me.IsPostable _
                    And Me.AccountID <> mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: IsPostableOrPrimary"
    Public ReadOnly Property IsPostableOrPrimary() As Boolean
        Get
            ' Adds class P to the postable classes. DbCheck uses it for CashFlowSections and
            ' FMPROFarmPlanSection.
            IsPostableOrPrimary = Me.IsPostable _
                Or Me.ClassCode = "P"
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: UsesEnterprises"
    ''' <summary>
    ''' The enterprise count is looked up only for "I", "E" and "J" types. The result is True only
    ''' if at least one enterprise exists and the account is postable.
    ''' </summary>
    Public ReadOnly Property UsesEnterprises() As Boolean
        Get
            ' The enterprise count is read before IsPostable is tested, so it is fetched even for
            ' non-postable accounts of these types.
            If Me.TypeCode <> "I" _
                And Me.TypeCode <> "E" _
                And Me.TypeCode <> "J" _
            Then
                UsesEnterprises = False
            ElseIf mgrGXEnterprises.GetCountAll = 0 Then
                UsesEnterprises = False
            ElseIf Me.IsPostable = False Then
                UsesEnterprises = False
            Else
                UsesEnterprises = True
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: AccountNumberString"
    ''' <summary>
    ''' A zero sub part shows the base alone: 410300 gives "4103", and 410305 gives "4103-05".
    ''' </summary>
    Public ReadOnly Property AccountNumberString() As String
        Get
            ' The Integer base is converted to String on assignment.
            If Me.AccountNumberSub = 0 Then
                AccountNumberString = Me.AccountNumberBase
            Else
                AccountNumberString = Me.AccountNumberBase & "-" & Format(Me.AccountNumberSub, "00")
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: AccountNumberStringFull"
    ''' <summary>
    ''' Always shows the two-digit sub part: 410300 gives "4103-00".
    ''' </summary>
    Public ReadOnly Property AccountNumberStringFull() As String
        Get
            AccountNumberStringFull = Me.AccountNumberBase & "-" & Format(Me.AccountNumberSub, "00")
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: AccountNumberStringBase"
    Public ReadOnly Property AccountNumberStringBase() As String
        Get
            ' Gives the same value as AccountNumberBase, converted to text: 410305 gives "4103".
            AccountNumberStringBase = Me.AccountNumber \ 100
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: AccountDropDownString"
    ''' <summary>
    ''' Only "B" and "R" accounts with a nonzero balance get the balance appended, with negatives in
    ''' parentheses. For example, -1234.5 shows as "(1,234.50)". Because "#" shows no leading zero,
    ''' 0.5 shows as ".50".
    ''' </summary>
    Public ReadOnly Property AccountDropDownString() As String
        Get
            ' Because And evaluates both sides, the balance lookup also runs for accounts of other
            ' types. A B or R account whose balance is 0 shows no balance.
            If (Me.TypeCode = "B" Or Me.TypeCode = "R") _
             And mgrGXBalances.GetBankAccountBalance(Me.mstrAccountID).Balance <> 0 Then
                ' The balance is fetched a second time for display.
                AccountDropDownString = Me.ToString & ": " & Format(mgrGXBalances.GetBankAccountBalance(Me.mstrAccountID).Balance, "##,###,###.00;(##,###,###.00)")
            Else
                AccountDropDownString = Me.ToString
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Custom Property: AccountBalance"
    ''' <summary>
    ''' This class never fills this property itself. PickerLookupBalance and PickerLookupDisplay
    ''' read whatever was set here.
    ''' </summary>
    Public Property AccountBalance() As clsGXAccountBalance
        Get
            Return mobjAccountBalance
        End Get
        Set(value As clsGXAccountBalance)
            mobjAccountBalance = value
        End Set
    End Property

    Private mobjAccountBalance As clsGXAccountBalance
#End Region

#Region "RALNENOR Read Only Custom Method: GetFilterStringAccountNumber"
    Public Function GetFilterStringAccountNumber() As String
        ' Delegates to mgrGXAccounts with the current number. No other field of this instance is
        ' used.
        Return mgrGXAccounts.GetAccountNumberFilterString(AccountNumber)
    End Function
#End Region
#Region "RALNENOR Read Only Custom Method: GetFilterString"
    ''' <summary>
    ''' Returns three parts joined by "|": the description with its mandatory suffix, then the
    ''' balance with and without group separators. For example, 1234.5 gives
    ''' "Fuel|1,234.50|1234.50".
    ''' </summary>
    Public Function GetFilterString(ByVal decBalance As Decimal) As String
        ' The "0,000.00" pattern pads to four integer digits, so 5 gives "0,005.00", while "0.00"
        ' gives "5.00".
        Return Join(New String() {DescriptionWithMandatory, Format(decBalance, "0,000.00"), Format(decBalance, "0.00")}, "|")
    End Function
#End Region
#Region "RALNENOR Read Only Custom Property: DescriptionWithMandatory"
    Public ReadOnly Property DescriptionWithMandatory() As String
        Get
            If IsMandatory Then
                ' The suffix comes from utlMsg.GetString, and only mandatory accounts get it.
                Return Description & utlMsg.GetString(-838262598)
            End If

            Return Description
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: IsMandatory"
    ''' <summary>
    ''' True when AccountID equals any of the eleven account IDs held in the mandatory settings.
    ''' </summary>
    Public ReadOnly Property IsMandatory() As Boolean
        Get
            ' Unlike IsUserPostable, this reads Settings with no Nothing check, so the settings
            ' must be loaded before IsMandatory, IsValidForDelete or DescriptionWithMandatory is
            ' read.
            Dim objMandatorySettings As clsGXMandatoryAccountSettings = mgrGXMandatoryAccountSettings.Settings

            ' Or evaluates all eleven comparisons rather than stopping at the first match. The
            ' result is the same either way.
            If Me.AccountID = objMandatorySettings.AccountsPayableAccountID _
                Or Me.AccountID = objMandatorySettings.AccountsReceivableAccountID _
                Or Me.AccountID = objMandatorySettings.CapitalGainsAccountID _
                Or Me.AccountID = objMandatorySettings.CapitalLossAccountID _
                Or Me.AccountID = objMandatorySettings.CurrentEarningsAccountID _
                Or Me.AccountID = objMandatorySettings.DepreciationExpenseAccountID _
                Or Me.AccountID = objMandatorySettings.GSTPaidAccountID _
                Or Me.AccountID = objMandatorySettings.GSTReceivedAccountID _
                Or Me.AccountID = objMandatorySettings.PSTPaidAccountID _
                Or Me.AccountID = objMandatorySettings.PSTReceivedAccountID _
                Or Me.AccountID = objMandatorySettings.RetainedEarningsAccountID _
            Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: AccountStringWithQuantityLabel"
    ''' <summary>
    ''' A non-empty label is added in parentheses after the account string, as in "4103 Grain
    ''' (tonnes)".
    ''' </summary>
    Public ReadOnly Property AccountStringWithQuantityLabel() As String
        Get
            If Me.QuantityLabel = String.Empty Then
                AccountStringWithQuantityLabel = Me.ToString
            Else
                AccountStringWithQuantityLabel = Me.ToString & " (" & Me.QuantityLabel & ")"
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: AccountString"
    ''' <summary>
    ''' Number and description, with the sub part only when it is nonzero, as in "4103-05 Fuel".
    ''' ToString returns this, so the list, dropdown and picker texts all start with it.
    ''' </summary>
    Public ReadOnly Property AccountString() As String
        Get
            ' Uses the same number text as AccountNumberString, followed by a space and the
            ' description.
            If Me.AccountNumberSub = 0 Then
                AccountString = Me.AccountNumberBase & " " & Me.Description
            Else
                AccountString = Me.AccountNumberBase & "-" & Format(Me.AccountNumberSub, "00") & " " & Me.Description
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: RptAccountNumber"
    ''' <summary>
    ''' Sub-account rows leave the number blank. RptDescription then begins with the two-digit sub
    ''' part instead, as in "05 Fuel".
    ''' </summary>
    Public ReadOnly Property RptAccountNumber() As String
        Get
            ' The Integer base is converted to text on assignment, so 410300 gives "4103" and
            ' 410305 gives an empty string.
            If Me.AccountNumberSub = 0 Then
                RptAccountNumber = Me.AccountNumberBase
            Else
                RptAccountNumber = String.Empty
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Read Only Custom Property: RptDescription"
    Public ReadOnly Property RptDescription() As String
        Get
            If Me.AccountNumberSub = 0 Then
                RptDescription = Me.Description
            Else
                RptDescription = Format(Me.AccountNumberSub, "00") & " " & Me.Description
            End If
        End Get
    End Property
#End Region
#Region "RALNENOR Custom Function: ToString"
    Public Overrides Function ToString() As String
        Return AccountString
    End Function
#End Region
#Region "RALNENOR Custom Function: GetParent"
    ''' <summary>
    ''' Returns the account at this number's base × 100, so 410305 looks up 410300. Returns Nothing
    ''' for any class other than "S".
    ''' </summary>
    Public Function GetParent() As clsGXAccounts
        If Me.ClassCode = "S" Then
            ' The lookup is by number through mgrGXAccounts, not by ParentAccountID. DbCheck's
            ' sub-account rule therefore compares against the account at base × 100.
            Return mgrGXAccounts.GetAccountByAccountNumber(Me.AccountNumberBase * 100)
        Else
            Return Nothing
        End If
    End Function
#End Region
#Region "RALNENOR Custom Function: UsesInventoryDetail"
    ''' <summary>
    ''' Always False unless the detailed-inventory preference is on. "I" and "E" accounts use the
    ''' commodity type of their linked inventory account; all other accounts use their own.
    ''' </summary>
    Public Function UsesInventoryDetail() As Boolean
        ' Reads mgrGXPreferences.Settings with no Nothing check, so preferences must be loaded
        ' first.
        If Not mgrGXPreferences.Settings.ShowDetailedInventory Then
            UsesInventoryDetail = False
        ElseIf Me.TypeCode = "I" Or Me.TypeCode = "E" Then
            If Me.InventoryAccountID = String.Empty Then
                UsesInventoryDetail = False
            ElseIf Me.GetInventoryAccount.AgriStabilityCommodityType = 0 Then
                UsesInventoryDetail = False
            Else
                UsesInventoryDetail = True
            End If
        ElseIf Me.AgriStabilityCommodityType = 0 Then
            ' Accounts of every other type, such as V, use their own commodity type.
            UsesInventoryDetail = False
        Else
            UsesInventoryDetail = True
        End If
    End Function
#End Region
    ''' <summary>
    ''' Returns False when the commodity type is 0 or 2, and True for any other value.
    ''' </summary>
    Public Function AllowTransfer() As Boolean
        If Me.AgriStabilityCommodityType = 0 Then
            Return False
        ElseIf Me.AgriStabilityCommodityType = 2 Then
            Return False
        Else
            Return True
        End If
    End Function
#Region "Implements IComparable"
    ''' <summary>
    ''' Ordering uses AccountNumber only. Passing Nothing or any object that is not a clsGXAccounts
    ''' throws ArgumentException.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        ' TryCast gives Nothing both for Nothing and for an object of another type, so both cases
        ' reach the throw.
        Dim objAccount As clsGXAccounts = TryCast(obj, clsGXAccounts)

        If objAccount Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAccounts")
        End If

        ' Integer.CompareTo returns a negative, zero or positive value, so a sorted list runs
        ' 410300, 410305, 410400 and keeps sub-accounts right after their base.
        Return Me.AccountNumber.CompareTo(objAccount.AccountNumber)
    End Function

#End Region
#Region "Validity Checks Not Generated"
    ''' <summary>
    ''' The new number must be free and in the same category band as the current number. A
    ''' sub-account number also needs an existing class "P" parent with the same TypeCode, and this
    ''' account must be of class "D" or "S". For example, renumbering 410300 to 410305 fails,
    ''' because the parent at 410300 is this account itself.
    ''' </summary>
    Public Function IsValidForRenumber(ByVal intNewAccountNumber As Integer) As Boolean

        Dim objAccount As clsGXAccounts

        ' Renumbering to the account's current number also fails here, because the lookup finds
        ' this account itself.
        objAccount = mgrGXAccounts.GetAccountByAccountNumber(intNewAccountNumber)
        If objAccount IsNot Nothing Then
            Call glbError.SetError(200656850)
            Return False
        ElseIf Me.AccountCategory <> mgrGXAccounts.GetCategoryForAccountNumber(intNewAccountNumber) Then
            ' For example, moving 410305 to 510305 fails with 1622048512, because the income and
            ' expense bands differ.
            Call glbError.SetError(1622048512)
            Return False
        ElseIf mgrGXAccounts.IsAccountNumberSubAccount(intNewAccountNumber) Then
            Dim objParentAccount As clsGXAccounts

            ' The parent is looked up by number through mgrGXAccounts, not through
            ' ParentAccountID.
            objParentAccount = mgrGXAccounts.GetAccountByAccountNumber(mgrGXAccounts.GetParentFromSubAccountNumber(intNewAccountNumber))
            If objParentAccount Is Nothing Then
                Call glbError.SetError(1903762640)
                Return False
            ElseIf Me.AccountID = objParentAccount.AccountID Then
                Call glbError.SetError(1903762640)
                Return False
            ElseIf objParentAccount.ClassCode <> "P" Then
                Call glbError.SetError(1135499032)
                Return False
            ElseIf Me.ClassCode <> "D" And Me.ClassCode <> "S" Then
                ' Only D and S accounts may take a sub-account number, so a class P or H account
                ' fails with 1104697236.
                Call glbError.SetError(1104697236)
                Return False
            ElseIf Me.TypeCode <> objParentAccount.TypeCode Then
                Call glbError.SetError(-802577494)
                Return False
            End If
        End If

        ' A number that is not a sub-account faces only the free-number and category checks.
        Return True

    End Function

#End Region
#Region "Picker Lookup Properties"
    ''' <summary>
    ''' Returns 0 when no balance object has been attached through AccountBalance.
    ''' </summary>
    Public ReadOnly Property PickerLookupBalance() As Decimal
        Get
            If mobjAccountBalance Is Nothing Then
                Return 0
            Else
                Return mobjAccountBalance.Balance
            End If
        End Get
    End Property

    Public ReadOnly Property PickerLookupDisplay() As String
        Get
            If mobjAccountBalance Is Nothing Then
                Return ToString()
            Else
                ' With a balance attached, the text always includes it, even at 0, which shows as
                ' ".00". AccountDropDownString, by contrast, leaves out a zero balance.
                Return ToString() & ": " & Format(mobjAccountBalance.Balance, "##,###,###.00;(##,###,###.00)")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Numbered from 0, separately from menmFields.
    ''' </summary>
    Friend Enum menmFieldsCustom
        ''' <summary>
        ''' PickerLookupBalance is 0, PickerLookupDisplay 1, AccountDropDownString 2 and
        ''' AccountString 3. None of these collides with menmFields, which starts at 7.
        ''' </summary>
        PickerLookupBalance
        PickerLookupDisplay
        AccountDropDownString
        AccountString
    End Enum

#End Region

End Class
