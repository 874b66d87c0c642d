''' <summary>
''' One starter chart-of-accounts record. It sorts by AccountNumber only.
''' </summary>
<Serializable()> _
Friend Class clsGXStarterAccounts
    Implements IComparable
    '---Declarations---

    '01.Defined Constants

    '02.Enumerators
    Friend Enum menmFields
        ''' <summary>
        ''' Members are numbered from 0 by position, so inserting one shifts every value after it.
        ''' PreferredSectionHeaderText has no member here.
        ''' </summary>
        StarterID = 0
        ''' <summary>
        ''' Values continue in declaration order from StarterID = 0, so BaseAccountNumber is 1 and
        ''' AccountNumber is 4. The order matches the field and property order below, so a new field
        ''' should be added at the same position in all three.
        ''' </summary>
        BaseAccountNumber
        StarterCategory
        BusinessType
        AccountNumber
        ClassCode
        TypeCode
        Description
        StarterCommodity
        QuantityLabel
        InventoryAccount
        InventoryAdjustmentAccount
        GSTUsed
        PSTUsed
        CapitalAssetClassNo
        T2042Code
        T1163Code
        CashflowSections
        FMPROFarmPlanSection
        ExpenseCategory
        ''' <summary>
        ''' The last member holds 20, so a loop over these values runs from 0 to 20 and covers 21
        ''' fields.
        ''' </summary>
        AgriStabilityCommodityType
    End Enum

    '03.Own Type Definitions

    '04.Constant Declaratiosn

    '05.API Function Declarations

    '06.Windows Messages Declarations

    '07.Own Event Declarations

    '08.Variable Declarations
    Protected mintStarterID As Integer
    ''' <summary>
    ''' Fields are Protected, so a derived class can write them directly and skip every length check
    ''' in the setters.
    ''' </summary>
    Protected mintBaseAccountNumber As Integer
    Protected mstrStarterCategory As String
    Protected mstrBusinessType As String
    ''' <summary>
    ''' The only field CompareTo reads, so it alone sets the sort order.
    ''' </summary>
    Protected mintAccountNumber As Integer
    Protected mstrClassCode As String
    Protected mstrTypeCode As String
    Protected mstrDescription As String
    Protected mstrStarterCommodity As String
    Protected mstrQuantityLabel As String
    Protected mintInventoryAccount As Integer
    Protected mintInventoryAdjustmentAccount As Integer
    ''' <summary>
    ''' The parameterless constructor sets this to "N". The other constructor stores whatever it is
    ''' given.
    ''' </summary>
    Protected mstrGSTUsed As String
    Protected mstrPSTUsed As String
    Protected mstrCapitalAssetClassNo As String
    ''' <summary>
    ''' The integer fields have no range checks anywhere in this class, so zero and negative values
    ''' are stored as given.
    ''' </summary>
    Protected mintT2042Code As Integer
    Protected mintT1163Code As Integer
    Protected mstrCashflowSections As String
    Protected mintFMPROFarmPlanSection As Integer
    Protected mstrExpenseCategory As String
    Protected mintAgriStabilityCommodityType As Integer
    ''' <summary>
    ''' Not set by either constructor. It stays Nothing unless assigned through the property.
    ''' </summary>
    Protected mstrPreferredSectionHeaderText As String

    '09.Windows Declarations

    '10.Property Definitions(Let,Set, Get)
    Public Property StarterID() As Integer
        Get
            Return mintStarterID
        End Get
        Set(ByVal Value As Integer)
            mintStarterID = Value
        End Set
    End Property
    Public Property BaseAccountNumber() As Integer
        Get
            Return mintBaseAccountNumber
        End Get
        Set(ByVal Value As Integer)
            mintBaseAccountNumber = Value
        End Set
    End Property
    Public Property StarterCategory() As String
        Get
            Return mstrStarterCategory
        End Get
        Set(ByVal Value As String)
            ' Len(Nothing) is 0, so Nothing passes. An over-long value throws and the old value is
            ' kept.
            If Len(Value) > 50 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrStarterCategory = Value
        End Set
    End Property
    Public Property BusinessType() As String
        Get
            Return mstrBusinessType
        End Get
        Set(ByVal Value As String)
            ' Same 50-character rule as StarterCategory. The check runs before the assignment, so
            ' a failed set leaves the record unchanged.
            If Len(Value) > 50 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrBusinessType = Value
        End Set
    End Property
    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal Value As Integer)
            ' No validation. Changing AccountNumber on a record already in a sorted list does not
            ' move it; the list must be sorted again or ordered lookups will miss it.
            mintAccountNumber = Value
        End Set
    End Property
    Public Property ClassCode() As String
        Get
            Return mstrClassCode
        End Get
        Set(ByVal Value As String)
            ' A single-character code. Empty or Nothing is accepted.
            If Len(Value) > 1 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrClassCode = Value
        End Set
    End Property
    Public Property TypeCode() As String
        Get
            Return mstrTypeCode
        End Get
        Set(ByVal Value As String)
            ' Same one-character limit as ClassCode, so "AB" throws while "A", "" and Nothing are
            ' stored.
            If Len(Value) > 1 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrTypeCode = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            ' The 50-character limit applies only here. The full constructor can store a longer
            ' Description and its language variants without a check.
            If Len(Value) > 50 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrDescription = Value
        End Set
    End Property
    Public Property StarterCommodity() As String
        Get
            Return mstrStarterCommodity
        End Get
        Set(ByVal Value As String)
            ' No length limit, unlike the other text fields.
            mstrStarterCommodity = Value
        End Set
    End Property
    Public Property QuantityLabel() As String
        Get
            Return mstrQuantityLabel
        End Get
        Set(ByVal Value As String)
            If Len(Value) > 50 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrQuantityLabel = Value
        End Set
    End Property
    Public Property InventoryAccount() As Integer
        Get
            Return mintInventoryAccount
        End Get
        Set(ByVal Value As Integer)
            mintInventoryAccount = Value
        End Set
    End Property
    Public Property InventoryAdjustmentAccount() As Integer
        Get
            Return mintInventoryAdjustmentAccount
        End Get
        Set(ByVal Value As Integer)
            mintInventoryAdjustmentAccount = Value
        End Set
    End Property
    Public Property GSTUsed() As String
        Get
            Return mstrGSTUsed
        End Get
        Set(ByVal Value As String)
            ' GSTUsed accepts up to 50 characters, but PSTUsed accepts only one.
            If Len(Value) > 50 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrGSTUsed = Value
        End Set
    End Property
    Public Property PSTUsed() As String
        Get
            Return mstrPSTUsed
        End Get
        Set(ByVal Value As String)
            ' One character only, so the default "N" fits. A value such as "No" throws even though
            ' GSTUsed would accept it.
            If Len(Value) > 1 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrPSTUsed = Value
        End Set
    End Property
    Public Property CapitalAssetClassNo() As String
        Get
            Return mstrCapitalAssetClassNo
        End Get
        Set(ByVal Value As String)
            ' The value is text rather than a number, so leading zeros or letters are kept as
            ' given, up to 50 characters.
            If Len(Value) > 50 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrCapitalAssetClassNo = Value
        End Set
    End Property
    Public Property T2042Code() As Integer
        Get
            Return mintT2042Code
        End Get
        Set(ByVal Value As Integer)
            mintT2042Code = Value
        End Set
    End Property
    Public Property T1163Code() As Integer
        Get
            Return mintT1163Code
        End Get
        Set(ByVal Value As Integer)
            mintT1163Code = Value
        End Set
    End Property
    Public Property CashflowSections() As String
        Get
            Return mstrCashflowSections
        End Get
        Set(ByVal Value As String)
            If Len(Value) > 50 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrCashflowSections = Value
        End Set
    End Property
    Public Property FMPROFarmPlanSection() As Integer
        Get
            Return mintFMPROFarmPlanSection
        End Get
        Set(ByVal Value As Integer)
            mintFMPROFarmPlanSection = Value
        End Set
    End Property
    Public Property ExpenseCategory() As String
        Get
            Return mstrExpenseCategory
        End Get
        Set(ByVal Value As String)
            ' Single-character limit, the same as ClassCode, TypeCode and PSTUsed.
            If Len(Value) > 1 Then
                Throw New expBusinessModelStringTooLong
            End If
            mstrExpenseCategory = Value
        End Set
    End Property
    Public Property AgriStabilityCommodityType() As Integer
        Get
            Return mintAgriStabilityCommodityType
        End Get
        Set(ByVal Value As Integer)
            mintAgriStabilityCommodityType = Value
        End Set
    End Property
    Public Property PreferredSectionHeaderText() As String
        Get
            Return mstrPreferredSectionHeaderText
        End Get
        Set(ByVal Value As String)
            ' No length check, unlike most text properties. It is also the only property with no
            ' menmFields member.
            mstrPreferredSectionHeaderText = Value
        End Set
    End Property

    '11.Read-Only Property Definitions

    '12.Methods

    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo

        ' Anything that is not a clsGXStarterAccounts, Nothing included, throws ArgumentException.
        Dim account As clsGXStarterAccounts

        ' TryCast returns Nothing both when obj is Nothing and when it is another type, so the
        ' single test below rejects both cases.
        account = TryCast(obj, clsGXStarterAccounts)
        ' Integer.CompareTo compares the values rather than subtracting them, so extreme account
        ' numbers cannot overflow. For example, 1000 against 2000 gives a negative result, so the
        ' 1000 record sorts first.
        If account Is Nothing Then
            Throw New ArgumentException("Object is not clsGXStarterAccounts")
        End If

        ' Records with the same AccountNumber compare as 0, so their relative order after a sort
        ' is not fixed.
        Return AccountNumber.CompareTo(account.AccountNumber)

    End Function

    '13.Constructors
    Public Sub New()
        '..1.Initialized own variables

        mstrStarterCategory = String.Empty
        ' The parameterless constructor leaves integer fields at 0 and PreferredSectionHeaderText
        ' as Nothing. GST and PST default to "N".
        mstrBusinessType = String.Empty
        ' String.Empty has length 0, so these defaults would also pass the setters' one-character
        ' and 50-character limits if passed back through the properties.
        mstrClassCode = String.Empty
        mstrTypeCode = String.Empty
        mstrDescription = String.Empty
        mstrQuantityLabel = String.Empty
        ' GSTUsed and PSTUsed are the only text fields given a non-empty default. "N" is one
        ' character, so it also passes the stricter PSTUsed limit.
        mstrGSTUsed = "N"
        mstrPSTUsed = "N"
        mstrCapitalAssetClassNo = String.Empty
        mstrCashflowSections = String.Empty
        mstrExpenseCategory = String.Empty
        ' StarterCommodity is set last here, but it still starts as String.Empty like the other
        ' text fields, so callers can read it without a Nothing check.
        mstrStarterCommodity = String.Empty


    End Sub
    ''' <summary>
    ''' Fields are assigned directly, so the setters' length checks are not applied to these
    ''' arguments.
    ''' </summary>
    Public Sub New(ByVal intStarterID As Integer, ByVal intBaseAccountNumber As Integer, ByVal strStarterCategory As String, ByVal strBusinessType As String, ByVal intAccountNumber As Integer, _
                 ByVal strClassCode As String, ByVal strTypeCode As String, ByVal strDescriptionEnglish As String, ByVal strDescriptionFrench As String, ByVal strStarterCommodityEnglish As String, ByVal strStarterCommodityFrench As String, _
                 ByVal strQuantityLabelEnglish As String, ByVal strQuantityLabelFrench As String, ByVal intInventoryAccount As Integer, ByVal intInventoryAdjustmentAccount As Integer, ByVal strGSTUsed As String, ByVal strPSTUsed As String, ByVal strCapitalAssetClassNo As String, _
                 ByVal intT2042Code As Integer, ByVal intT1163Code As Integer, ByVal strCashflowSections As String, ByVal intFMPROFarmPlanSection As Integer, ByVal strExpenseCategory As String, _
                 ByVal intAgriStabilityCommodityType As Integer)

        ' Any Nothing passed for a text argument is stored as Nothing, not String.Empty as the
        ' parameterless constructor would give, so readers of a record built here may see Nothing.
        mintStarterID = intStarterID
        mintBaseAccountNumber = intBaseAccountNumber
        mstrStarterCategory = strStarterCategory
        mstrBusinessType = strBusinessType
        mintAccountNumber = intAccountNumber
        ' Assigned without checks, so a ClassCode, TypeCode, PSTUsed or ExpenseCategory longer
        ' than one character can exist on a record built here. Setting the same value again
        ' through its property would then throw.
        mstrClassCode = strClassCode
        mstrTypeCode = strTypeCode
        ' Description, QuantityLabel and StarterCommodity are left out of this block because each
        ' has two language versions, resolved in the branch below.
        mintInventoryAccount = intInventoryAccount
        mintInventoryAdjustmentAccount = intInventoryAdjustmentAccount
        mstrGSTUsed = strGSTUsed
        mstrPSTUsed = strPSTUsed
        mstrCapitalAssetClassNo = strCapitalAssetClassNo
        mintT2042Code = intT2042Code
        mintT1163Code = intT1163Code
        mstrCashflowSections = strCashflowSections
        mintFMPROFarmPlanSection = intFMPROFarmPlanSection
        mstrExpenseCategory = strExpenseCategory
        ' Every non-language argument is now stored. PreferredSectionHeaderText has no argument
        ' and stays Nothing.
        mintAgriStabilityCommodityType = intAgriStabilityCommodityType

        ' Only one language's text is kept, chosen when the object is built. A later culture
        ' change does not update existing records.
        If glbCulture.IsEnglish Then
            ' The English arguments are used only when glbCulture.IsEnglish is True.
            mstrDescription = strDescriptionEnglish
            mstrQuantityLabel = strQuantityLabelEnglish
            mstrStarterCommodity = strStarterCommodityEnglish
        Else
            ' In every other case the French arguments are stored and the English ones are
            ' dropped, so only rebuilding the record from its source values can switch its
            ' language.
            mstrDescription = strDescriptionFrench
            mstrQuantityLabel = strQuantityLabelFrench
            mstrStarterCommodity = strStarterCommodityFrench
        End If

    End Sub

End Class
