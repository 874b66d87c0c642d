' Defines the XML object model for one fiscal year's chart of accounts. A root FiscalYear element
' holds the year's date range and five account lists: asset, liability, equity, income and
' expense. In each list, the item's element name (Detail, Header, Primary or Total) decides which
' concrete subclass XmlSerializer creates. On the asset, liability, equity and income sides,
' Detail and Primary accounts carry one Item whose element name in turn picks its concrete type,
' and Primary accounts add a nested list of sub-accounts. There is no logic and no call order: the
' XML read and written is set by these attributes, by the inherited Account members and by the
' order the fields are declared in.
Imports System.Xml
Imports System.Xml.Serialization
Namespace VellaRia
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class ExpensePrimary
    Inherits ExpenseBase
    
    ''' <summary>
    ''' Serialized as a wrapper element named after the field, with one &lt;Sub&gt; child per entry.
    ''' Entries that are Nothing are skipped rather than written as nil. A Nothing array writes no
    ''' wrapper at all, so code reading a deserialized ExpensePrimary must allow SubAccounts to be
    ''' Nothing. An empty wrapper reads back as a zero-length array.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Sub", IsNullable:=false)>  _
    Public SubAccounts() As SubAccount
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SubAccountInventory))>  _
Partial Public Class SubAccount
    Inherits Account
    
    ''' <summary>
    ''' Written after every inherited Account element, because XmlSerializer emits base-class
    ''' members before derived ones. As a value-type Integer it is always written, and it reads back
    ''' as 0 when the element is absent.
    ''' </summary>
    Public SubNumber As Integer
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class SubAccountInventory
    Inherits SubAccount
    
    ''' <summary>
    ''' Serialized inline as a nested &lt;Inventory&gt; element, not as a reference. Two
    ''' sub-accounts pointing at the same object therefore produce two copies, and they deserialize
    ''' into two separate objects. When it is Nothing, the element is left out.
    ''' </summary>
    Public Inventory As Inventory
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class ExpenseDetail
    Inherits ExpenseBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class ExpenseHeader
    Inherits ExpenseBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomeTotal)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomeHeader)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomeTyped)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomePrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomeDetail))>  _
Partial Public MustInherit Class IncomeBase
    Inherits Account
    
    ''' <summary>
    ''' Account number shared by every income account kind. It is declared on the abstract base so
    ''' that Header and Total rows, which add no members of their own here, still carry one. It
    ''' follows the Account members in the output.
    ''' </summary>
    Public Number As Integer
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class IncomeTotal
    Inherits IncomeBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class IncomeHeader
    Inherits IncomeBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomePrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomeDetail))>  _
Partial Public MustInherit Class IncomeTyped
    Inherits IncomeBase
    
    ''' <summary>
    ''' Choice field: the runtime type of the object decides the element name, giving &lt;Income&gt;
    ''' for an Income and &lt;InventoryAdjustment&gt; for an InventoryAdjustment. On reading, the
    ''' element name decides which type is created. An element with any other name is not mapped
    ''' into Item, and assigning an unlisted type makes serialization throw. A new income kind
    ''' therefore needs its own XmlElementAttribute here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Income", GetType(Income)),  _
     System.Xml.Serialization.XmlElementAttribute("InventoryAdjustment", GetType(InventoryAdjustment))>  _
    Public Item As IncomeType
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public MustInherit Class IncomeType
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class IncomePrimary
    Inherits IncomeTyped
    
    ''' <summary>
    ''' Same sub-account list as on the expense side. Only plain &lt;Sub&gt; items are declared, so
    ''' a SubAccountInventory entry is written as &lt;Sub&gt; with an xsi:type marker, which the
    ''' XmlInclude on SubAccount allows.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Sub", IsNullable:=false)>  _
    Public SubAccounts() As SubAccount
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class IncomeDetail
    Inherits IncomeTyped
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EquityTotal)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EquityHeader)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EquityTyped)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EquityPrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EquityDetail))>  _
Partial Public MustInherit Class EquityBase
    Inherits Account
    
    ''' <summary>
    ''' Same role as the income Number: it is shared by all equity account kinds and is written
    ''' right after the inherited Account elements.
    ''' </summary>
    Public Number As Integer
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class EquityTotal
    Inherits EquityBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class EquityHeader
    Inherits EquityBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EquityPrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EquityDetail))>  _
Partial Public MustInherit Class EquityTyped
    Inherits EquityBase
    
    ''' <summary>
    ''' Picks among the Equity, PersonalAdvance and PersonalDrawing elements by the runtime type of
    ''' Item. For example, a PersonalDrawing instance is written as &lt;PersonalDrawing&gt;, and
    ''' reading that element back creates a PersonalDrawing. At most one such element appears per
    ''' account, since the field holds one object.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Equity", GetType(Equity)),  _
     System.Xml.Serialization.XmlElementAttribute("PersonalAdvance", GetType(PersonalAdvance)),  _
     System.Xml.Serialization.XmlElementAttribute("PersonalDrawing", GetType(PersonalDrawing))>  _
     Public Item As EquityType
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public MustInherit Class EquityType
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class EquityPrimary
    Inherits EquityTyped
    
    ''' <summary>
    ''' Sub-accounts of a primary equity account, written as one &lt;Sub&gt; per entry inside a
    ''' &lt;SubAccounts&gt; wrapper. A Nothing array writes no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Sub", IsNullable:=false)>  _
    Public SubAccounts() As SubAccount
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class EquityDetail
    Inherits EquityTyped
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LiabilityTotal)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LiabilityHeader)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LiabilityTyped)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LiabilityPrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LiabilityDetail))>  _
Partial Public MustInherit Class LiabilityBase
    Inherits Account
    
    ''' <summary>
    ''' Account number shared by every liability account kind, written after the inherited Account
    ''' elements and read as 0 when missing.
    ''' </summary>
    Public Number As Integer
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class LiabilityTotal
    Inherits LiabilityBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class LiabilityHeader
    Inherits LiabilityBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LiabilityPrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LiabilityDetail))>  _
Partial Public MustInherit Class LiabilityTyped
    Inherits LiabilityBase
    
    ''' <summary>
    ''' CreditCard, Liability and Loan are the only element names mapped into this field. Element
    ''' name and object type correspond one to one in both directions, so renaming either side
    ''' breaks the mapping for existing XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CreditCard", GetType(CreditCard)),  _
     System.Xml.Serialization.XmlElementAttribute("Liability", GetType(Liability)),  _
     System.Xml.Serialization.XmlElementAttribute("Loan", GetType(Loan))>  _
    Public Item As LiabilityType
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public MustInherit Class LiabilityType
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class LiabilityPrimary
    Inherits LiabilityTyped
    
    ''' <summary>
    ''' Sub-accounts of a primary liability account, using the same plain &lt;Sub&gt; items as the
    ''' other non-asset primaries.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Sub", IsNullable:=false)>  _
    Public SubAccounts() As SubAccount
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class LiabilityDetail
    Inherits LiabilityTyped
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AssetTotal)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AssetHeader)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AssetTyped)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AssetPrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AssetDetail))>  _
Partial Public MustInherit Class AssetBase
    Inherits Account
    
    ''' <summary>
    ''' Account number shared by every asset account kind, written after the inherited Account
    ''' elements.
    ''' </summary>
    Public Number As Integer
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class AssetTotal
    Inherits AssetBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class AssetHeader
    Inherits AssetBase
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AssetPrimary)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AssetDetail))>  _
Partial Public MustInherit Class AssetTyped
    Inherits AssetBase
    
    ''' <summary>
    ''' Four-way choice for the asset's own data: Asset, BankAccount, CapitalAsset or Inventory. The
    ''' Inventory class here is the same one SubAccountInventory points to, so that class appears
    ''' both as an account's Item and under an inventory sub-account.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Asset", GetType(Asset)), _
     System.Xml.Serialization.XmlElementAttribute("BankAccount", GetType(BankAccount)), _
     System.Xml.Serialization.XmlElementAttribute("CapitalAsset", GetType(CapitalAsset)), _
     System.Xml.Serialization.XmlElementAttribute("Inventory", GetType(Inventory))> _
    Public Item As AssetType
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class AssetPrimary
    Inherits AssetTyped
    
    ''' <summary>
    ''' Only asset primaries declare two item names, and the serializer picks between them by each
    ''' entry's runtime type. For example, an array holding a SubAccount then a SubAccountInventory
    ''' is written as &lt;Sub&gt;…&lt;/Sub&gt;&lt;SubInventory&gt;…&lt;/SubInventory&gt;, and
    ''' reading maps each name back to its class. This lets one array mix both kinds while each
    ''' stays distinguishable by element name.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Sub", IsNullable:=false),  _
     System.Xml.Serialization.XmlArrayItemAttribute("SubInventory", GetType(SubAccountInventory), IsNullable:=false)>  _
    Public SubAccounts() As SubAccount
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute()>  _
Partial Public Class AssetDetail
    Inherits AssetTyped
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class FiscalYear
    ''' <summary>
    ''' DataType date writes only the calendar part in xs:date form, so any time of day is dropped.
    ''' A value at 15:30 on some day is written as just that day and reads back at 00:00.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public BeginDate As Date

    ''' <summary>
    ''' Same date-only format as BeginDate, so both ends of the year carry no time of day after a
    ''' round trip.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public EndDate As Date

    ''' <summary>
    ''' Asset list with an &lt;AssetAccounts&gt; wrapper, where each child's element name is tied to
    ''' one concrete class: Detail to AssetDetail, Header to AssetHeader, Primary to AssetPrimary
    ''' and Total to AssetTotal. Entries are written and read in array order, so a Header, several
    ''' Details and a Total keep the sequence they were placed in. AssetTyped is MustInherit and has
    ''' no element name of its own here, and a Nothing entry is skipped.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Detail", GetType(AssetDetail), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Header", GetType(AssetHeader), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Primary", GetType(AssetPrimary), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Total", GetType(AssetTotal), IsNullable:=False)> _
     Public AssetAccounts() As AssetBase

    ''' <summary>
    ''' Liability list with the same four element names, each mapped to the matching Liability
    ''' subclass. Array order is preserved both ways.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Detail", GetType(LiabilityDetail), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Header", GetType(LiabilityHeader), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Primary", GetType(LiabilityPrimary), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Total", GetType(LiabilityTotal), IsNullable:=False)> _
     Public LiabilityAccounts() As LiabilityBase

    ''' <summary>
    ''' Equity list with the same four element names, each mapped to the matching Equity subclass.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Detail", GetType(EquityDetail), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Header", GetType(EquityHeader), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Primary", GetType(EquityPrimary), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Total", GetType(EquityTotal), IsNullable:=False)> _
     Public EquityAccounts() As EquityBase


    ''' <summary>
    ''' Income list with the same four element names, each mapped to the matching Income subclass.
    ''' Detail and Primary entries carry an Item choice, while Header and Total carry only the base
    ''' members.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Detail", GetType(IncomeDetail), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Header", GetType(IncomeHeader), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Primary", GetType(IncomePrimary), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Total", GetType(IncomeTotal), IsNullable:=False)> _
     Public IncomeAccounts() As IncomeBase

    ''' <summary>
    ''' Expense list. Its Detail, Header, Primary and Total map to the Expense subclasses the same
    ''' way, but ExpensePrimary derives straight from ExpenseBase. Here only a Primary adds anything
    ''' beyond the base, namely its sub-accounts.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Detail", GetType(ExpenseDetail), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Header", GetType(ExpenseHeader), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Primary", GetType(ExpensePrimary), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("Total", GetType(ExpenseTotal), IsNullable:=False)> _
     Public ExpenseAccounts() As ExpenseBase

End Class

End Namespace
