Namespace AEDB
''' <summary>
''' Holds one account record and decides whether it may be inserted, updated or deleted.
''' IsValidForInsert runs DbCheck, UserCheck and IsValidForInsertUpdateGen in that order, and
''' IsValidForDelete scans other stores for references by AccountID. Derived properties split
''' AccountNumber into base and sub parts and map its first digit to a category. CompareTo lets
''' lists of accounts sort by number.
''' </summary>
Friend Class clsGXAccounts
    Implements IComparable

#Region "Fields"
    ''' <summary>
    ''' Fields with no initializer (class, type, tax and expense category codes) stay Nothing until
    ''' set. VB's = and &lt;&gt; treat Nothing as equal to an empty string.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    ''' <summary>
    ''' AccountID is the key that other records link to. The parent, inventory, adjustment and
    ''' personal links, the delete reference checks and GetListKey all use it rather than RowID.
    ''' </summary>
    Protected mstrAccountID As String = String.Empty
    ''' <summary>
    ''' Starts at 0, which is below mcintAccountNumberMinValue, so a new object fails the range
    ''' check until a number is set.
    ''' </summary>
    Protected mintAccountNumber As Integer
    Protected mstrDescription As String = String.Empty
    ''' <summary>
    ''' ClassCode drives IsPostable ("D" and "S"), IsPostableOrPrimary ("P"), IsHeaderTotal ("H" and
    ''' "T") and the parent rule in DbCheck.
    ''' </summary>
    Protected mstrClassCode As String
    ''' <summary>
    ''' DbCheck and UserCheck compare TypeCode against single-letter codes to decide which optional
    ''' fields an account may carry.
    ''' </summary>
    Protected mstrTypeCode As String
    Protected mstrParentAccountID As String = String.Empty
    Protected mstrQuantityLabel As String = String.Empty
    Protected mstrInventoryAccountID As String = String.Empty
    Protected mstrInventoryAdjustmentAccountID As String = String.Empty
    Protected mstrPersonalAccountID As String = String.Empty
    Protected mdecPercentBusiness As Decimal
    Protected mstrGSTUsed As String
    Protected mstrPSTUsed As String
    Protected mstrT2042CodeID As String = String.Empty
    Protected mstrT1163CodeID As String = String.Empty
    Protected mstrCashFlowSections As String = String.Empty
    ''' <summary>
    ''' 0 means no farm plan section, and validation then skips the static lookup.
    ''' </summary>
    Protected mintFMPROFarmPlanSection As Integer
    Protected mstrExpenseCategory As String
    Protected mintNextChequeNumber As Integer
    ''' <summary>
    ''' 0 means no commodity type. UsesInventoryDetail and AllowTransfer both treat 0 as having
    ''' none.
    ''' </summary>
    Protected mintAgriStabilityCommodityType As Integer
    Protected mblnIsActive As Boolean

    ''' <summary>
    ''' Account numbers are six digits. AccountNumberBase and AccountNumberSub split them as four
    ''' and two digits.
    ''' </summary>
    Friend Const mcintAccountNumberMinValue As Integer = 100000
    ''' <summary>
    ''' With the minimum of 100000, the first digit runs from 1 to 5, one value for each
    ''' AccountCategory branch.
    ''' </summary>
    Friend Const mcintAccountNumberMaxValue As Integer = 599999
    ''' <summary>
    ''' These are the PercentBusiness bounds for the range check in IsValidForInsertUpdateGen, and
    ''' its error message shows them as text.
    ''' </summary>
    Friend Const mcdecPercentBusinessMinValue As Decimal = 0.0
    Friend Const mcdecPercentBusinessMaxValue As Decimal = 100.0
    Friend Const mcdecPercentBusinessMinValueIncomeExpense As Decimal = 1.0
    ''' <summary>
    ''' When validation goes through IsValidForInsert, UserCheck rejects an empty description with
    ''' error 18 before this minimum is tested.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    Friend Const mcintQuantityLabelMinLength As Integer = 0
    ''' <summary>
    ''' The 10-character limit is measured on the stored value. A value set through the property has
    ''' already been trimmed, but one passed to the constructor has not.
    ''' </summary>
    Friend Const mcintQuantityLabelMaxLength As Integer = 10
    Friend Const mcintCashFlowSectionsMinLength As Integer = 0
    Friend Const mcintCashFlowSectionsMaxLength As Integer = 50
    Friend Const mcintNextChequeNumberMinValue As Integer = 0
    ''' <summary>
    ''' Eight nines, the largest eight-digit cheque number.
    ''' </summary>
    Friend Const mcintNextChequeNumberMaxValue As Integer = 99999999

    ''' <summary>
    ''' Plain holder for AccountSelected. Its setter does no Nothing-to-empty conversion or
    ''' trimming, and no check reads it.
    ''' </summary>
    Private mstrAccountSelected As String
    Private mobjTag As Object

    ''' <summary>
    ''' These values are passed to glbError.SetError to identify the field in error.
    ''' </summary>
    Friend Enum menmFields
        ''' <summary>
        ''' The numbers run consecutively from 20 to 41, in the same order as the fields above.
        ''' </summary>
        RowID = 20
        AccountID = 21
        AccountNumber = 22
        Description = 23
        ClassCode = 24
        TypeCode = 25
        ParentAccountID = 26
        QuantityLabel = 27
        InventoryAccountID = 28
        InventoryAdjustmentAccountID = 29
        PersonalAccountID = 30
        PercentBusiness = 31
        GSTUsed = 32
        PSTUsed = 33
        T2042CodeID = 34
        T1163CodeID = 35
        CashFlowSections = 36
        FMPROFarmPlanSection = 37
        ExpenseCategory = 38
        NextChequeNumber = 39
        AgriStabilityCommodityType = 40
        IsActive = 41
    End Enum
#End Region

#Region "Properties"
    ''' <summary>
    ''' RowID identifies the stored row. Validation accepts it empty or at 36 characters, and uses
    ''' it to tell this record apart from another account with the same number.
    ''' </summary>
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal strValue As String)
            ' This setter and every other string setter turn Nothing into an empty string and trim
            ' surrounding spaces.
            If strValue Is Nothing Then mstrRowID = String.Empty Else mstrRowID = strValue.Trim
        End Set
    End Property

    ''' <summary>
    ''' The constructor takes no AccountID, so it must be set through this property.
    ''' IsValidForDeleteGen first confirms that it exists before looking for references.
    ''' </summary>
    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrAccountID = String.Empty Else mstrAccountID = strValue.Trim
        End Set
    End Property

    ''' <summary>
    ''' No range check happens here. Values outside 100000 to 599999 are stored and only rejected at
    ''' validation.
    ''' </summary>
    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal intValue As Integer)
            mintAccountNumber = intValue
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrDescription = String.Empty Else mstrDescription = strValue.Trim
        End Set
    End Property

    Public Property ClassCode() As String
        Get
            Return mstrClassCode
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrClassCode = String.Empty Else mstrClassCode = strValue.Trim
        End Set
    End Property

    Public Property TypeCode() As String
        Get
            Return mstrTypeCode
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrTypeCode = String.Empty Else mstrTypeCode = strValue.Trim
        End Set
    End Property

    Public Property ParentAccountID() As String
        Get
            Return mstrParentAccountID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrParentAccountID = String.Empty Else mstrParentAccountID = strValue.Trim
        End Set
    End Property

    Public Property QuantityLabel() As String
        Get
            Return mstrQuantityLabel
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrQuantityLabel = String.Empty Else mstrQuantityLabel = strValue.Trim
        End Set
    End Property

    Public Property InventoryAccountID() As String
        Get
            Return mstrInventoryAccountID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrInventoryAccountID = String.Empty Else mstrInventoryAccountID = strValue.Trim
        End Set
    End Property

    Public Property InventoryAdjustmentAccountID() As String
        Get
            Return mstrInventoryAdjustmentAccountID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrInventoryAdjustmentAccountID = String.Empty Else mstrInventoryAdjustmentAccountID = strValue.Trim
        End Set
    End Property

    Public Property PersonalAccountID() As String
        Get
            Return mstrPersonalAccountID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrPersonalAccountID = String.Empty Else mstrPersonalAccountID = strValue.Trim
        End Set
    End Property

    ''' <summary>
    ''' Rounding on set means validation and the 100 and 0 comparisons in UserCheck see the rounded
    ''' value. For example, 99.999 becomes 100.00.
    ''' </summary>
    Public Property PercentBusiness() As Decimal
        Get
            Return mdecPercentBusiness
        End Get
        Set(ByVal decValue As Decimal)
            ' Decimal Math.Round rounds to even at the midpoint: 12.345 becomes 12.34 and 33.335
            ' becomes 33.34.
            mdecPercentBusiness = Math.Round(decValue, 2)
        End Set
    End Property

    Public Property GSTUsed() As String
        Get
            Return mstrGSTUsed
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrGSTUsed = String.Empty Else mstrGSTUsed = strValue.Trim
        End Set
    End Property

    Public Property PSTUsed() As String
        Get
            Return mstrPSTUsed
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrPSTUsed = String.Empty Else mstrPSTUsed = strValue.Trim
        End Set
    End Property

    Public Property T2042CodeID() As String
        Get
            Return mstrT2042CodeID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrT2042CodeID = String.Empty Else mstrT2042CodeID = strValue.Trim
        End Set
    End Property

    Public Property T1163CodeID() As String
        Get
            Return mstrT1163CodeID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrT1163CodeID = String.Empty Else mstrT1163CodeID = strValue.Trim
        End Set
    End Property

    Public Property CashFlowSections() As String
        Get
            Return mstrCashFlowSections
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrCashFlowSections = String.Empty Else mstrCashFlowSections = strValue.Trim
        End Set
    End Property

    ''' <summary>
    ''' FMPROFarmPlanSection and its Nullable twin share one field, so a write through either one is
    ''' seen by both.
    ''' </summary>
    Public Property FMPROFarmPlanSection() As Integer
        Get
            Return mintFMPROFarmPlanSection
        End Get
        Set(ByVal intValue As Integer)
            mintFMPROFarmPlanSection = intValue
        End Set
    End Property

    ''' <summary>
    ''' The getter never returns Nothing, because 0 stands for no section. Setting Nothing stores 0.
    ''' </summary>
    Public Property FMPROFarmPlanSectionNullable() As Integer?
        Get
            Return mintFMPROFarmPlanSection
        End Get
        Set(ByVal intValue As Integer?)
            If intValue.HasValue = True Then
                ' This runs only when HasValue is True, so the narrowing from Integer? to Integer
                ' reads an existing value.
                mintFMPROFarmPlanSection = intValue
            Else
                mintFMPROFarmPlanSection = 0
            End If
        End Set
    End Property

    Public Property ExpenseCategory() As String
        Get
            Return mstrExpenseCategory
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then mstrExpenseCategory = String.Empty Else mstrExpenseCategory = strValue.Trim
        End Set
    End Property

    Public Property NextChequeNumber() As Integer
        Get
            Return mintNextChequeNumber
        End Get
        Set(ByVal intValue As Integer)
            mintNextChequeNumber = intValue
        End Set
    End Property

    ''' <summary>
    ''' Shares mintAgriStabilityCommodityType with the Nullable property below, so both always read
    ''' the same number.
    ''' </summary>
    Public Property AgriStabilityCommodityType() As Integer
        Get
            Return mintAgriStabilityCommodityType
        End Get
        Set(ByVal intValue As Integer)
            mintAgriStabilityCommodityType = intValue
        End Set
    End Property

    ''' <summary>
    ''' The getter never returns Nothing, because 0 stands for no commodity type. Setting Nothing
    ''' stores 0.
    ''' </summary>
    Public Property AgriStabilityCommodityTypeNullable() As Integer?
        Get
            Return mintAgriStabilityCommodityType
        End Get
        Set(ByVal intValue As Integer?)
            If intValue.HasValue = True Then
                ' Like the farm plan setter, this converts only after HasValue is confirmed.
                mintAgriStabilityCommodityType = intValue
            Else
                mintAgriStabilityCommodityType = 0
            End If
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mblnIsActive
        End Get
        Set(ByVal blnValue As Boolean)
            mblnIsActive = blnValue
        End Set
    End Property
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Field-level checks run in a fixed order and return at the first failure, after
    ''' glbError.SetError records the error code and the menmFields value. The final check keeps
    ''' account numbers unique across accounts.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' One variable is reused for every linked-account lookup and then for the duplicate-number
        ' search, so each use overwrites the previous one.
        Dim objOtherAccount As clsGXAccounts

        ' Key fields accept either empty or exactly 36 characters, the length of a GUID in its
        ' hyphenated text form. With VB's non-short-circuit And, both Len calls always run.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        ' For example, 99999 and 600000 both fail with error 4752, while 100000 and 599999 pass.
        If mintAccountNumber < mcintAccountNumberMinValue Or _
           mintAccountNumber > mcintAccountNumberMaxValue Then
            ' The bounds are passed as text so the message can show the allowed range.
            glbError.SetError(4752, menmFields.AccountNumber, "AccountNumber", mcintAccountNumberMinValue.ToString, mcintAccountNumberMaxValue.ToString)
            Return False
        End If
        ' Length is checked against the maximum first, so a 60-character description gets 3014
        ' rather than 4751.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(3014, menmFields.Description, "Description", "", "")
            Return False
        End If
        If Len(mstrDescription) < mcintDescriptionMinLength Then
            glbError.SetError(4751, menmFields.Description, "Description", "", "")
            Return False
        End If
        ' ClassCode must appear in the AccountClass static list. A False result from StExists
        ' gives error 3029.
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountClass, mstrClassCode) = False Then
            glbError.SetError(3029, menmFields.ClassCode, "ClassCode", "", "")
            Return False
        End If
        ' TypeCode must likewise appear in the AccountType list.
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountType, mstrTypeCode) = False Then
            glbError.SetError(3029, menmFields.TypeCode, "TypeCode", "", "")
            Return False
        End If
        If Len(mstrParentAccountID) <> 0 And Len(mstrParentAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.ParentAccountID, "ParentAccountID", "", "")
            Return False
        End If
        ' The parent must exist and be of class "P". DbCheck already requires a parent for class
        ' "S" and forbids one otherwise.
        If mstrParentAccountID <> String.Empty Then
            ' GetParentAccount looks the parent up by ParentAccountID. A Nothing result means the
            ' key does not resolve to an account.
            objOtherAccount = GetParentAccount()
            If objOtherAccount Is Nothing Then
                glbError.SetError(3018, menmFields.ParentAccountID, "ParentAccountID", "", "")
                Return False
            End If
            ' Only a class "P" account may be a parent. Any other class gives 4764.
            If objOtherAccount.ClassCode <> "P" Then
                glbError.SetError(4764, menmFields.ParentAccountID, "ParentAccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrQuantityLabel) > mcintQuantityLabelMaxLength Then
            glbError.SetError(3014, menmFields.QuantityLabel, "QuantityLabel", "", "")
            Return False
        End If
        If Len(mstrQuantityLabel) < 0 Then
            glbError.SetError(4751, menmFields.QuantityLabel, "QuantityLabel", "", "")
            Return False
        End If
        If Len(mstrInventoryAccountID) <> 0 And Len(mstrInventoryAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.InventoryAccountID, "InventoryAccountID", "", "")
            Return False
        End If
        ' The linked-account checks run only for a non-empty key, and only after the length check
        ' above has passed.
        If mstrInventoryAccountID <> String.Empty Then
            objOtherAccount = GetInventoryAccount()
            If objOtherAccount Is Nothing Then
                glbError.SetError(3018, menmFields.InventoryAccountID, "InventoryAccountID", "", "")
                Return False
            End If
            ' InStr looks for TypeCode inside the listed letters. The linked account's type code
            ' must therefore appear in that string: "V" here, "J" for the adjustment account, and
            ' "D" or "P" for the personal account.
            If InStr("V", objOtherAccount.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.InventoryAccountID, "InventoryAccountID", "", "")
                Return False
            End If
            ' IsPostable requires class D or S, so a header, total or primary account cannot be
            ' linked as the inventory account.
            If objOtherAccount.IsPostable = False Then
                glbError.SetError(4764, menmFields.InventoryAccountID, "InventoryAccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrInventoryAdjustmentAccountID) <> 0 And Len(mstrInventoryAdjustmentAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
            Return False
        End If
        If mstrInventoryAdjustmentAccountID <> String.Empty Then
            objOtherAccount = GetInventoryAdjustmentAccount()
            If objOtherAccount Is Nothing Then
                glbError.SetError(3018, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
                Return False
            End If
            If InStr("J", objOtherAccount.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
                Return False
            End If
            ' The adjustment account must be postable too, and a class P account is refused here
            ' as well.
            If objOtherAccount.IsPostable = False Then
                glbError.SetError(4764, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrPersonalAccountID) <> 0 And Len(mstrPersonalAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.PersonalAccountID, "PersonalAccountID", "", "")
            Return False
        End If
        ' The personal account accepts type D or P. When PercentBusiness is below 100, UserCheck
        ' further narrows this to D for expense accounts and P for income accounts.
        If mstrPersonalAccountID <> String.Empty Then
            objOtherAccount = GetPersonalAccount()
            If objOtherAccount Is Nothing Then
                glbError.SetError(3018, menmFields.PersonalAccountID, "PersonalAccountID", "", "")
                Return False
            End If
            If InStr("DP", objOtherAccount.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.PersonalAccountID, "PersonalAccountID", "", "")
                Return False
            End If
            If objOtherAccount.IsPostable = False Then
                glbError.SetError(4764, menmFields.PersonalAccountID, "PersonalAccountID", "", "")
                Return False
            End If
        End If
        If mdecPercentBusiness < mcdecPercentBusinessMinValue Or _
           mdecPercentBusiness > mcdecPercentBusinessMaxValue Then
            glbError.SetError(4752, menmFields.PercentBusiness, "PercentBusiness", mcdecPercentBusinessMinValue.ToString, mcdecPercentBusinessMaxValue.ToString)
            Return False
        End If
        ' Unlike the optional fields, GSTUsed and PSTUsed are always looked up in the TaxUse list,
        ' with no empty skip.
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrGSTUsed) = False Then
            glbError.SetError(3029, menmFields.GSTUsed, "GSTUsed", "", "")
            Return False
        End If
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxUse, mstrPSTUsed) = False Then
            glbError.SetError(3029, menmFields.PSTUsed, "PSTUsed", "", "")
            Return False
        End If
        If Len(mstrT2042CodeID) <> 0 And Len(mstrT2042CodeID) <> 36 Then
            glbError.SetError(4754, menmFields.T2042CodeID, "T2042CodeID", "", "")
            Return False
        End If
        ' T2042 and T1163 codes come from their own stores. Only their existence is checked, not
        ' any property of the code record.
        If mstrT2042CodeID <> String.Empty Then
            If GetT2042Code() Is Nothing = True Then
                glbError.SetError(3018, menmFields.T2042CodeID, "T2042CodeID", "", "")
                Return False
            End If
        End If
        If Len(mstrT1163CodeID) <> 0 And Len(mstrT1163CodeID) <> 36 Then
            glbError.SetError(4754, menmFields.T1163CodeID, "T1163CodeID", "", "")
            Return False
        End If
        If mstrT1163CodeID <> String.Empty Then
            If GetT1163Code() Is Nothing = True Then
                glbError.SetError(3018, menmFields.T1163CodeID, "T1163CodeID", "", "")
                Return False
            End If
        End If
        ' Cash flow sections may be up to 50 characters long.
        If Len(mstrCashFlowSections) > mcintCashFlowSectionsMaxLength Then
            glbError.SetError(3014, menmFields.CashFlowSections, "CashFlowSections", "", "")
            Return False
        End If
        If Len(mstrCashFlowSections) < 0 Then
            glbError.SetError(4751, menmFields.CashFlowSections, "CashFlowSections", "", "")
            Return False
        End If
        ' Zero means no section and skips the lookup; the same applies to the commodity type
        ' below. ExpenseCategory treats an empty string the same way.
        If mintFMPROFarmPlanSection <> 0 Then
            ' This lookup passes an Integer with a genmIStatic list, whereas the string fields
            ' above use genmSStatic lists.
            If mgrGXStatic.StExists(mgrGXStatic.genmIStatic.FMPROFarmPlanSection, mintFMPROFarmPlanSection) = False Then
                glbError.SetError(3029, menmFields.FMPROFarmPlanSection, "FMPROFarmPlanSection", "", "")
                Return False
            End If
        End If
        ' ExpenseCategory is looked up only when non-empty. DbCheck already allows a value only on
        ' postable E accounts.
        If mstrExpenseCategory <> String.Empty Then
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ExpenseCategory, mstrExpenseCategory) = False Then
                glbError.SetError(3029, menmFields.ExpenseCategory, "ExpenseCategory", "", "")
                Return False
            End If
        End If
        ' For example, -1 and 100000000 both fail with 4752.
        If mintNextChequeNumber < mcintNextChequeNumberMinValue Or mintNextChequeNumber > mcintNextChequeNumberMaxValue Then
            glbError.SetError(4752, menmFields.NextChequeNumber, "NextChequeNumber", mcintNextChequeNumberMinValue.ToString, mcintNextChequeNumberMaxValue.ToString)
            Return False
        End If
        ' Checked against the static list only when nonzero, in the same way as the farm plan
        ' section.
        If mintAgriStabilityCommodityType <> 0 Then
            If mgrGXStatic.StExists(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, mintAgriStabilityCommodityType) = False Then
                glbError.SetError(3029, menmFields.AgriStabilityCommodityType, "AgriStabilityCommodityType", "", "")
                Return False
            End If
        End If
        ' For a new record RowID is empty, so any existing account with the same number fails. On
        ' update, a match with this record's own RowID is allowed.
        objOtherAccount = prvGXAccounts.GetByAccountNumber(mintAccountNumber)
        ' AndAlso keeps RowID from being read when no account has this number. For example,
        ' editing the account that already holds 412300 finds itself and passes, while a second
        ' account with 412300 and a different RowID fails with 4876.
        If objOtherAccount Is Nothing = False AndAlso objOtherAccount.RowID <> mstrRowID Then
            glbError.SetError(4876, menmFields.AccountNumber, "AccountNumber", "", "")
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Deletion is refused if the account is missing, or if any shown table still references it by
    ''' AccountID. The error names the first referencing table found, and later tables are not
    ''' checked.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Error 3017 is reported when the AccountID no longer exists.
        If prvGXAccounts.Exists(mstrAccountID) = False Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If
        ' The first four checks look for other accounts that point at this one as their inventory,
        ' personal, parent or adjustment account. Each of them reports the Accounts table.
        If prvGXAccounts.CountByInventoryAccountID(mstrAccountID) > 0 Then
            ' GetTableNameDescription turns the table enum into the text that error 3016 shows.
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts), "", "")
            Return False
        End If
        If prvGXAccounts.CountByPersonalAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts), "", "")
            Return False
        End If
        If prvGXAccounts.CountByParentAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts), "", "")
            Return False
        End If
        If prvGXAccounts.CountByInventoryAdjustmentAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Accounts), "", "")
            Return False
        End If
        ' From here on, the checks cover other stores: transaction details, payroll, capital
        ' assets, preferences, mandatory settings, bank reconciliation, import settings and
        ' memorized transactions.
        If prvGXTransactionDetails.CountByAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If
        If prvGXDeductions.CountByLiabilityAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions), "", "")
            Return False
        End If
        If prvGXDeductions.CountByEmployerShareExpenseAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions), "", "")
            Return False
        End If
        If prvGXDeductions.CountByIncomeAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions), "", "")
            Return False
        End If
        If prvGXDeductions.CountByExpenseAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Deductions), "", "")
            Return False
        End If
        If prvGXEmployees.CountByVacationPayExpenseAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Employees), "", "")
            Return False
        End If
        If prvGXPayrollSettings.CountByWCBAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If
        If prvGXPayrollSettings.CountByVacationPayLiabilityAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If
        If prvGXPayrollSettings.CountByAdvancesAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If
        If prvGXPayrollSettings.CountByChequingAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If
        If prvGXPayrollSettings.CountByHSFAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If
        If prvGXBenefits.CountByExpenseAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Benefits), "", "")
            Return False
        End If
        If prvGXPayTypes.CountByExpenseAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayTypes), "", "")
            Return False
        End If
        If prvGXCCASchedule.CountByAccumulatedDepreciationAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCASchedule), "", "")
            Return False
        End If
        If prvGXCCASchedule.CountByBookValueAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCASchedule), "", "")
            Return False
        End If
        If prvGXCapitalAssets.CountByPersonalDrawingAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CapitalAssets), "", "")
            Return False
        End If
        If prvGXPreferences.CountByChequingAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        End If
        If prvGXPreferences.CountByPOSBankAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        End If
        ' Each account named in the mandatory settings is checked separately, so an account used
        ' for any one of those roles blocks deletion.
        If prvGXMandatoryAccountSettings.CountByPSTPaidAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByRetainedEarningsAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByCurrentEarningsAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByCapitalGainsAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByCapitalLossAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByGSTReceivedAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByAccountsReceivableAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByAccountsPayableAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByDepreciationExpenseAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByPSTReceivedAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXMandatoryAccountSettings.CountByGSTPaidAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MandatoryAccountSettings), "", "")
            Return False
        End If
        If prvGXBankRecSettings.CountByBankAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportAccountSettings.CountByAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportAccountSettings), "", "")
            Return False
        End If
        ' The sale settings hold several account links: deductions 1 to 6, rebates 1 and 2, an
        ' inventory adjustment account and a main account. Each one is checked on its own.
        If prvGXFMPROImportSaleSettings.CountBySaleDeduction3AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountByInventoryAdjustmentAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountBySaleRebate2AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountBySaleRebate1AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountBySaleDeduction6AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountBySaleDeduction4AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountBySaleDeduction2AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountBySaleDeduction1AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountByAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXFMPROImportSaleSettings.CountBySaleDeduction5AccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If
        If prvGXMemorizedTransactions.CountByBankAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactions), "", "")
            Return False
        End If
        If prvGXMemorizedTransactionDetails.CountByAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactionDetails), "", "")
            Return False
        End If
        If prvGXBankRecs.CountByBankAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BankRecs), "", "")
            Return False
        End If
        If prvGXAgriStabilityPEIResaleAccounts.CountByAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts), "", "")
            Return False
        End If
        If prvGXOldBankRecTransactionDetails.CountByAccountID(mstrAccountID) > 0 Then
            glbError.SetError(3016, menmFields.AccountID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.OldBankRecTransactionDetails), "", "")
            Return False
        End If
        ' Reached only when no check found a reference.
        Return True

    End Function

    ''' <summary>
    ''' An empty key returns Nothing without a lookup. The lookup also returns whatever GetByKey
    ''' gives for a key that no longer exists, which the insert and update checks treat as error
    ''' 3018.
    ''' </summary>
    Public Function GetParentAccount() As clsGXAccounts
        If mstrParentAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrParentAccountID)
        End If
    End Function

    ''' <summary>
    ''' Same empty-key rule as GetParentAccount, applied to InventoryAccountID. UsesInventoryDetail
    ''' calls this to read the linked account's commodity type.
    ''' </summary>
    Public Function GetInventoryAccount() As clsGXAccounts
        If mstrInventoryAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrInventoryAccountID)
        End If
    End Function

    ''' <summary>
    ''' Used by the J type check in IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function GetInventoryAdjustmentAccount() As clsGXAccounts
        If mstrInventoryAdjustmentAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrInventoryAdjustmentAccountID)
        End If
    End Function

    ''' <summary>
    ''' Used both by the D/P check in IsValidForInsertUpdateGen and by the category match in
    ''' UserCheck.
    ''' </summary>
    Public Function GetPersonalAccount() As clsGXAccounts
        If mstrPersonalAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrPersonalAccountID)
        End If
    End Function

    ''' <summary>
    ''' Looks the code up in prvGXT2042Codes. An empty key returns Nothing without a lookup.
    ''' </summary>
    Public Function GetT2042Code() As clsGXT2042Codes
        If mstrT2042CodeID = String.Empty Then
            Return Nothing
        Else
            Return prvGXT2042Codes.GetByKey(mstrT2042CodeID)
        End If
    End Function

    ''' <summary>
    ''' Same pattern for the T1163 code store.
    ''' </summary>
    Public Function GetT1163Code() As clsGXT1163Codes
        If mstrT1163CodeID = String.Empty Then
            Return Nothing
        Else
            Return prvGXT1163Codes.GetByKey(mstrT1163CodeID)
        End If
    End Function

    ''' <summary>
    ''' Lists key on AccountID, not RowID.
    ''' </summary>
    Public Function GetListKey() As String
        ' Returns the stored value unchanged, so an account that has not yet been given an
        ' AccountID yields an empty key.
        Return mstrAccountID
    End Function

    ''' <summary>
    ''' MemberwiseClone gives a shallow copy. All fields are strings or values except mobjTag, and
    ''' that reference is shared between the two objects.
    ''' </summary>
    Public Function Clone() As clsGXAccounts
        ' CType is needed because MemberwiseClone returns Object.
        Return CType(MemberwiseClone(), clsGXAccounts)
    End Function

    ''' <summary>
    ''' Arguments are stored as given, bypassing the property setters. There is no trimming and no
    ''' rounding of PercentBusiness, and Nothing is kept rather than turned into an empty string.
    ''' </summary>
    Public Sub New(ByVal intAccountNumber As Integer, _
                   ByVal strDescription As String, _
                   ByVal strClassCode As String, _
                   ByVal strTypeCode As String, _
                   ByVal strParentAccountID As String, _
                   ByVal strQuantityLabel As String, _
                   ByVal strInventoryAccountID As String, _
                   ByVal strInventoryAdjustmentAccountID As String, _
                   ByVal strPersonalAccountID As String, _
                   ByVal decPercentBusiness As Decimal, _
                   ByVal strGSTUsed As String, _
                   ByVal strPSTUsed As String, _
                   ByVal strT2042CodeID As String, _
                   ByVal strT1163CodeID As String, _
                   ByVal strCashFlowSections As String, _
                   ByVal intFMPROFarmPlanSection As Integer, _
                   ByVal strExpenseCategory As String, _
                   ByVal intNextChequeNumber As Integer, _
                   ByVal intAgriStabilityCommodityType As Integer, _
                   ByVal blnIsActive As Boolean)

        ' RowID and AccountID are not parameters, so they keep their empty initial values until
        ' set through the properties.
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

    End Sub

    ''' <summary>
    ''' Leaves all fields at their declared defaults. Callers then set values through the
    ''' properties, which trim strings and round PercentBusiness.
    ''' </summary>
    Public Sub New()

    End Sub

#Region "User Methods"

    ''' <summary>
    ''' Checks run in the order DbCheck, UserCheck, IsValidForInsertUpdateGen, and stop at the first
    ''' failure. glbError therefore holds only that first error. Passing Nothing for lstSplits skips
    ''' the enterprise split rules.
    ''' </summary>
    Public Function IsValidForInsert(Optional ByVal lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean

        ' DbCheck runs first, so a field that the account's type may not carry is reported before
        ' UserCheck or the generic checks look at it.
        If DbCheck() = False Then Return False
        If UserCheck(lstSplits) = False Then Return False
        If IsValidForInsertUpdateGen() = False Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Update uses the same rules as insert. The duplicate number check in
    ''' IsValidForInsertUpdateGen ignores a match whose RowID equals this record's, so an account
    ''' can keep its own number.
    ''' </summary>
    Public Function IsValidForUpdate(Optional ByVal lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean

        ' The same lstSplits is passed through, so split rules apply on update just as they do on
        ' insert.
        Return IsValidForInsert(lstSplits)

    End Function

    Public Function IsValidForDelete() As Boolean

        ' Deletion has no user rules of its own. Only the reference checks in IsValidForDeleteGen
        ' apply.
        If IsValidForDeleteGen() = False Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Applies rules that tie fields together. The description must be present, the inventory
    ''' adjustment link must match a postable V account, and PercentBusiness and the personal
    ''' account must agree on postable income and expense accounts. Enterprise splits must be
    ''' nonzero and total no more than 100. It returns False at the first failure, after recording
    ''' that failure with glbError.
    ''' </summary>
    Private Function UserCheck(ByVal lstSplits As List(Of clsGXEnterpriseSplits)) As Boolean

        ' Decimal defaults to 0, so the sum starts from zero without an explicit assignment.
        Dim decTotal As Decimal
        Dim strPersonalTypeCode As String
        Dim objSplit As clsGXEnterpriseSplits
        Dim objEnterprise As clsGXEnterprises
        Dim blnInvalidSplits As Boolean
        Dim strEnterprisesWithZeroPercents As String
        Dim strSeparator As String

        ' Reads through the property, whose setter never stores Nothing. A description that held
        ' only spaces is therefore empty here.
        If Description.Length = 0 Then
            glbError.SetError(18, clsGXAccounts.menmFields.Description, "", "", "")
            Return False
        End If

        ' A postable V account must name an inventory adjustment account, and every other account
        ' must leave it empty. The linked account's type and postability are checked in
        ' IsValidForInsertUpdateGen.
        If TypeCode = "V" And IsPostable = True Then
            ' For example, a postable V account with no adjustment link fails with 358.
            If InventoryAdjustmentAccountID.Length = 0 Then
                glbError.SetError(358, "", "", "")
                Return False
            End If
        Else
            ' Any account that is not V, or not postable, fails with 5378 if it has an adjustment
            ' link.
            If InventoryAdjustmentAccountID.Length > 0 Then
                glbError.SetError(5378, "", "", "")
                Return False
            End If
        End If

        If TypeCode = "E" And IsPostable = True Or TypeCode = "I" And IsPostable = True Then
            ' For postable income and expense accounts, 100 forbids a personal account, 0 is
            ' rejected, and anything below 100 requires one. For example, 75 on account 512300
            ' needs a personal account of type "D"; on 412300 it needs type "P".
            If PercentBusiness = 100 And PersonalAccountID <> String.Empty Then
                glbError.SetError(4767, clsGXAccounts.menmFields.PersonalAccountID, "PersonalAccountID", "", "")
                Return False
            End If
            ' DbCheck lets these accounts hold 0, but 0 is refused here. A postable income or
            ' expense account therefore needs a value above 0 and at most 100.
            If PercentBusiness = 0 Then
                glbError.SetError(4767, clsGXAccounts.menmFields.PercentBusiness, "PercentBusiness", "", "")
                Return False
            End If
            ' For example, 99.5 needs a personal account, while 100 must have none.
            If PercentBusiness < 100 Then
                If PersonalAccountID = String.Empty Then
                    glbError.SetError(4768, clsGXAccounts.menmFields.PersonalAccountID, "", "", "")
                    Return False
                End If
                ' This runs before IsValidForInsertUpdateGen confirms that the personal account
                ' exists.
                If GetPersonalAccount() Is Nothing Then
                    glbError.SetError(3018, clsGXAccounts.menmFields.PersonalAccountID, "PersonalAccountID", "", "")
                    Return False
                End If
                ' GetPersonalAccount is called a second time here, which repeats the lookup by the
                ' same key.
                strPersonalTypeCode = GetPersonalAccount.TypeCode
                ' AccountCategory comes from the first digit of AccountNumber: 4 is Income and 5
                ' is Expense. Accounts in other categories skip both type checks.
                If Me.AccountCategory = mgrGXStatic.genmAccountCategory.Income And strPersonalTypeCode <> "P" Then
                    glbError.SetError(362, "", "", "")
                    Return False
                End If
                If Me.AccountCategory = mgrGXStatic.genmAccountCategory.Expense And strPersonalTypeCode <> "D" Then
                    glbError.SetError(362, "", "", "")
                    Return False
                End If
            End If
        End If

        ' OrElse stops Count from being read on Nothing. An empty list is treated like Nothing and
        ' skips all split checks.
        If Not (lstSplits Is Nothing OrElse lstSplits.Count = 0) Then
            blnInvalidSplits = False
            strEnterprisesWithZeroPercents = String.Empty
            strSeparator = ", "
            ' Every split is summed, including zero ones. The loop does not stop at the first
            ' zero, so every zero enterprise can be named.
            For Each objSplit In lstSplits
                decTotal = decTotal + objSplit.Percent

                If objSplit.Percent = 0 Then
                    blnInvalidSplits = True

                    ' GetEnterprise resolves the split's enterprise only to put its name in the
                    ' message.
                    objEnterprise = objSplit.GetEnterprise
                    ' A zero split whose enterprise is not found still fails, but its name is left
                    ' out of the message.
                    If Not objEnterprise Is Nothing Then strEnterprisesWithZeroPercents = strEnterprisesWithZeroPercents & objEnterprise.Description & ", "
                End If
            Next

            If blnInvalidSplits = True Then
                ' Trim with the separator's characters strips every trailing ',' and ' '
                ' character, which removes the last ", " from the joined names. A description that
                ' itself ends in a comma or space loses those characters too.
                Dim chSplitChars() As Char

                chSplitChars = strSeparator.ToCharArray
                strEnterprisesWithZeroPercents = strEnterprisesWithZeroPercents.Trim(chSplitChars)
                ' For example, zero splits on enterprises named Cattle and Grain give the text
                ' "Cattle, Grain".
                glbError.SetError(3908, strEnterprisesWithZeroPercents, "", "")
                Return False
            End If

            ' Checked only when no split is zero. For example, 60 and 50 give 110 and fail, while
            ' 40 and 30 give 70 and pass, because totals under 100 are allowed.
            If decTotal < 0 Or decTotal > 100 Then
                glbError.SetError(199, 355, "", "", "")
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Each rule pairs a field with the type codes and classes that may carry it. Any other account
    ''' must leave that field at its empty, zero or "N" value. Only the first violation is reported.
    ''' </summary>
    Private Function DbCheck() As Boolean

        ' Exactly one of two shapes is allowed: class "S" with a parent, or any other class with
        ' no parent.
        If Not ((ClassCode = "S" And ParentAccountID <> String.Empty) Or (ClassCode <> "S" And ParentAccountID = String.Empty)) Then
            ' For example, a class S account with no parent, or a class D account with a parent,
            ' fails here.
            glbError.SetError(4767, clsGXAccounts.menmFields.ParentAccountID, "ParentAccountID", "", "")
            Return False
        End If

        ' A quantity label is allowed only on postable E, I, Q or V accounts.
        If Not ((TypeCode = "E" And IsPostable) Or (TypeCode = "I" And IsPostable) Or _
                (TypeCode = "Q" And IsPostable) Or (TypeCode = "V" And IsPostable) Or QuantityLabel.Length = 0) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.QuantityLabel, "QuantityLabel", "", "")
            Return False
        End If

        If Not ((TypeCode = "E" And IsPostable And PercentBusiness >= 0) Or _
                (TypeCode = "I" And IsPostable And PercentBusiness >= 0) Or PercentBusiness = 0) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.PercentBusiness, "PercentBusiness", "", "")
            Return False
        End If

        If Not ((TypeCode = "E" And IsPostable And GSTUsed <> String.Empty) Or _
                (TypeCode = "I" And IsPostable And GSTUsed <> String.Empty) Or _
                (TypeCode = "C" And IsPostable And GSTUsed <> String.Empty) Or GSTUsed = "N") Then
            glbError.SetError(4767, clsGXAccounts.menmFields.GSTUsed, "GSTUsed", "", "")
            Return False
        End If

        ' Same rule as for GSTUsed, applied to PSTUsed.
        If Not ((TypeCode = "E" And IsPostable And PSTUsed <> String.Empty) Or _
                (TypeCode = "I" And IsPostable And PSTUsed <> String.Empty) Or _
                (TypeCode = "C" And IsPostable And PSTUsed <> String.Empty) Or PSTUsed = "N") Then
            glbError.SetError(4767, clsGXAccounts.menmFields.PSTUsed, "PSTUsed", "", "")
            Return False
        End If

        If Not ((TypeCode = "E" And IsPostable) Or (TypeCode = "I" And IsPostable) Or T2042CodeID = String.Empty) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.T2042CodeID, "T2042CodeID", "", "")
            Return False
        End If

        ' The same restriction applies to the T1163 code.
        If Not ((TypeCode = "E" And IsPostable) Or (TypeCode = "I" And IsPostable) Or T1163CodeID = String.Empty) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.T1163CodeID, "T1163CodeID", "", "")
            Return False
        End If

        ' Cash flow sections are allowed on postable and class "P" accounts only.
        If Not (IsPostableOrPrimary = True Or CashFlowSections = String.Empty) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.CashFlowSections, "CashFlowSections", "", "")
            Return False
        End If

        ' A farm plan section is allowed only on E or N accounts that are postable or class "P"; 0
        ' means none.
        If Not ((TypeCode = "E" And IsPostableOrPrimary) Or (TypeCode = "N" And IsPostableOrPrimary) Or FMPROFarmPlanSection = 0) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.FMPROFarmPlanSection, "FMPROFarmPlanSection", "", "")
            Return False
        End If

        If Not ((TypeCode = "E" And IsPostable) Or ExpenseCategory = String.Empty) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.ExpenseCategory, "ExpenseCategory", "", "")
            Return False
        End If

        ' A nonzero next cheque number is allowed only on postable B or R accounts.
        If Not ((TypeCode = "B" And IsPostable And NextChequeNumber >= 0) Or _
                (TypeCode = "R" And IsPostable And NextChequeNumber >= 0) Or NextChequeNumber = 0) Then
            ' For example, a postable B account may hold 1001, while a class H account must hold
            ' 0. Negative values fail everywhere.
            glbError.SetError(4767, clsGXAccounts.menmFields.NextChequeNumber, "NextChequeNumber", "", "")
            Return False
        End If

        ' A commodity type is allowed only on postable V accounts, so every other account keeps 0
        ' here.
        If Not ((TypeCode = "V" And IsPostable) Or AgriStabilityCommodityType = 0) Then
            glbError.SetError(4767, clsGXAccounts.menmFields.AgriStabilityCommodityType, "CommodityType", "", "")
            Return False
        End If

        Return True

    End Function

    Public Property AccountSelected() As String
        Get
            Return mstrAccountSelected
        End Get
        Set(ByVal value As String)
            mstrAccountSelected = value
        End Set
    End Property

    ''' <summary>
    ''' The last two digits are the sub-account part. For example, 123405 gives base 1234 and sub 5.
    ''' Setting the base to 1234 stores 123400, which drops any sub part.
    ''' </summary>
    Public Property AccountNumberBase() As Integer
        Get
            Return AccountNumber \ 100
        End Get
        Set(ByVal intValue As Integer)
            AccountNumber = intValue * 100
        End Set
    End Property

    Public Property AccountNumberSub() As Integer
        Get
            Return AccountNumber Mod 100
        End Get
        Set(ByVal value As Integer)
            ' This replaces the last two digits: 123405 set to 7 becomes 123407. The value is not
            ' clamped, so 150 carries into the base and gives 123550.
            AccountNumber = AccountNumber - (AccountNumber Mod 100) + value
        End Set
    End Property

    ''' <summary>
    ''' The first digit of the six-digit number picks the category; for example, 412300 is Income. A
    ''' number outside 100000–599999 falls through every branch and returns the enum's default
    ''' value.
    ''' </summary>
    Public ReadOnly Property AccountCategory() As mgrGXStatic.genmAccountCategory
        Get
            ' The lower and upper ends reuse the range constants, so changing those constants also
            ' moves the Assets and Expense bounds.
            If AccountNumber >= mcintAccountNumberMinValue And AccountNumber <= 199999 Then
                Return mgrGXStatic.genmAccountCategory.Assets
            ElseIf AccountNumber >= 200000 And AccountNumber <= 299999 Then
                Return mgrGXStatic.genmAccountCategory.Liabilities
            ElseIf AccountNumber >= 300000 And AccountNumber <= 399999 Then
                Return mgrGXStatic.genmAccountCategory.Equity
            ElseIf AccountNumber >= 400000 And AccountNumber <= 499999 Then
                Return mgrGXStatic.genmAccountCategory.Income
            ElseIf AccountNumber >= 500000 And AccountNumber <= mcintAccountNumberMaxValue Then
                Return mgrGXStatic.genmAccountCategory.Expense
            End If
        End Get
    End Property

    ''' <summary>
    ''' Assets and Expense return "D", and all other categories return "C". This includes the
    ''' fallthrough value AccountCategory gives for out-of-range numbers.
    ''' </summary>
    Public ReadOnly Property DefaultColumn() As String
        Get
            ' The Liabilities, Equity and Income cases give the same "C" as Case Else, but each is
            ' listed separately.
            Select Case AccountCategory()
                Case mgrGXStatic.genmAccountCategory.Assets
                    Return "D"
                Case mgrGXStatic.genmAccountCategory.Liabilities
                    Return "C"
                Case mgrGXStatic.genmAccountCategory.Equity
                    Return "C"
                Case mgrGXStatic.genmAccountCategory.Income
                    Return "C"
                Case mgrGXStatic.genmAccountCategory.Expense
                    Return "D"
                Case Else
                    Return "C"
            End Select
        End Get
    End Property

    Public ReadOnly Property IsHeaderTotal() As Boolean
        Get
            ' Classes H and T return True. Every other class, including an unset one, returns
            ' False.
            If ClassCode = "H" Or ClassCode = "T" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only classes "D" and "S" take postings; "P" is added in IsPostableOrPrimary.
    ''' </summary>
    Public ReadOnly Property IsPostable() As Boolean
        Get
            If ClassCode = "D" Or ClassCode = "S" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Postable accounts other than the mandatory receivable, payable and current earnings accounts
    ''' count as user-postable. Before the mandatory settings are loaded, this falls back to
    ''' IsPostable.
    ''' </summary>
    Public ReadOnly Property IsUserPostable() As Boolean
        Get
            ' Without this check, reading the three IDs below from missing settings would fail.
            If mgrGXMandatoryAccountSettings.Settings Is Nothing Then
                Return IsPostable()
            End If
            ' VB's And evaluates every operand, so Settings() is called three times even for a
            ' non-postable account.
            If IsPostable() = True And _
            AccountID <> mgrGXMandatoryAccountSettings.Settings().AccountsReceivableAccountID And _
            AccountID <> mgrGXMandatoryAccountSettings.Settings().AccountsPayableAccountID And _
            AccountID <> mgrGXMandatoryAccountSettings.Settings().CurrentEarningsAccountID Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsPostableOrPrimary() As Boolean
        Get
            ' Classes D, S and P return True.
            If IsPostable() = True Or ClassCode = "P" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only postable I, E or J accounts use enterprises, and only while at least one enterprise
    ''' exists.
    ''' </summary>
    Public ReadOnly Property UsesEnterprises() As Boolean
        Get
            ' Tests the type first, then whether any enterprise exists, then postability. All
            ' three must pass.
            If TypeCode <> "I" And TypeCode <> "E" And TypeCode <> "J" Then Return False
            If mgrGXEnterprises.GetCountAll = 0 Then Return False
            If IsPostable = False Then Return False
            Return True
        End Get
    End Property

    ''' <summary>
    ''' A sub of 0 prints the base alone, so 123400 gives "1234" and 123405 gives "1234-05".
    ''' </summary>
    Public ReadOnly Property AccountNumberString() As String
        Get
            ' Uses the same base-and-sub split as AccountString, but without the description.
            If AccountNumberSub = 0 Then
                Return CStr(AccountNumberBase)
            Else
                Return CStr(AccountNumberBase) & "-" & Format(AccountNumberSub, "00")
            End If
        End Get
    End Property

    Public ReadOnly Property AccountDropDownString() As String
        Get
            ' B and R are the only types DbCheck allows a cheque number, and only they show a
            ' balance here.
            If TypeCode = "B" Or TypeCode = "R" Then
                ' For B and R accounts the current balance is looked up on every read. For
                ' example, 12345.6 shows as "12,345.60" and -12345.6 as "(12,345.60)".
                Return ToString & ": " & Format(mgrGXBalances.GetBankAccountBalance(mstrAccountID).Balance, "##,###,###.00;(##,###,###.00)")
            Else
                ' ToString here is this class's property, so the result is AccountString.
                Return ToString()
            End If
        End Get
    End Property

    Public ReadOnly Property AccountStringWithQuantityLabel() As String
        Get
            If QuantityLabel = String.Empty Then
                Return ToString()
            Else
                ' For example, 412300 described as Feed with label kg gives "4123 Feed (kg)".
                Return ToString() & " (" & QuantityLabel & ")"
            End If
        End Get
    End Property

    Public ReadOnly Property AccountString() As String
        Get
            If AccountNumberSub = 0 Then
                Return CStr(AccountNumberBase) & " " & Description
            Else
                ' For example, 412305 with description Feed gives "4123-05 Feed", while 412300
                ' gives "4123 Feed".
                Return CStr(AccountNumberBase) & "-" & Format(AccountNumberSub, "00") & " " & Description
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sub-accounts leave the report number blank and put their two-digit sub in front of the
    ''' description, for example "05 Feed".
    ''' </summary>
    Public ReadOnly Property RptAccountNumber() As String
        Get
            ' Main accounts print their four-digit base, and sub-accounts print nothing here.
            If AccountNumberSub = 0 Then
                Return CStr(AccountNumberBase)
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property RptDescription() As String
        Get
            If AccountNumberSub = 0 Then
                Return Description
            Else
                ' Format pads the sub to two digits, so 5 prints as 05.
                Return Format(AccountNumberSub, "00") & " " & Description
            End If
        End Get
    End Property

    ''' <summary>
    ''' This is a property that shadows Object.ToString rather than overriding it. A caller holding
    ''' the account as Object gets Object.ToString, not AccountString.
    ''' </summary>
    Public ReadOnly Property ToString() As String
        Get
            ' Every read rebuilds the string from AccountNumber and Description.
            Return AccountString()
        End Get
    End Property

    ''' <summary>
    ''' A sub-account's parent is found by number, at the same base with sub 00 (123405 gives
    ''' 123400). GetParentAccount instead goes through ParentAccountID.
    ''' </summary>
    Public Function GetParent() As clsGXAccounts
        ' Only class S accounts have a parent by this rule, and every other class returns Nothing.
        If ClassCode = "S" Then
            ' For example, 123405 looks up 123400 through mgrGXAccounts.
            Return mgrGXAccounts.GetAccountByAccountNumber(AccountNumberBase * 100)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Income and expense accounts use inventory detail only when they are linked to an inventory
    ''' account with a nonzero commodity type. Any other account uses it when its own commodity type
    ''' is nonzero.
    ''' </summary>
    Public Function UsesInventoryDetail() As Boolean
        If TypeCode = "I" Or TypeCode = "E" Then
            If InventoryAccountID = String.Empty Then Return False
            ' The linked account is read through GetInventoryAccount, a lookup by
            ' InventoryAccountID that runs after the empty-key test above.
            If GetInventoryAccount.AgriStabilityCommodityType = 0 Then Return False
        ElseIf AgriStabilityCommodityType = 0 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Commodity types 0 and 2 block transfers, and every other value allows them.
    ''' </summary>
    Public Function AllowTransfer() As Boolean

        If AgriStabilityCommodityType = 0 Then Return False
        If AgriStabilityCommodityType = 2 Then Return False

        Return True

    End Function

    Public Function PSTUsedCheckPSTRate() As String
        'always returns N if PST rate is zero, otherwise returns PSTUsed
        If mgrGXBusinessInformation.Settings().PSTRate = 0.0 Then
            ' The business-wide PST rate is read on every call, so a zero rate overrides the
            ' account's own setting.
            Return "N"
        Else
            Return PSTUsed()
        End If
    End Function

    ''' <summary>
    ''' Accounts sort by AccountNumber alone. A non-account argument, or Nothing, raises
    ''' ArgumentException.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim objAccount As AEDB.clsGXAccounts

        ' TryCast gives Nothing both for Nothing and for an object of any other type, so both
        ' cases reach the exception.
        objAccount = TryCast(obj, AEDB.clsGXAccounts)
        If objAccount Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAccounts")
        Else
            ' Integer.CompareTo returns a negative, zero or positive value, so two accounts with
            ' the same number compare as equal.
            Return Me.AccountNumber.CompareTo(objAccount.AccountNumber)
        End If

    End Function

#End Region

#End Region

End Class
End Namespace
