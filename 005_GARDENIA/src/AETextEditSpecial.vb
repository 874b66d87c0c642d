Imports System.ComponentModel

''' <summary>
''' Text editor marked with a special type. For DollarValue the forms' designers write the numeric
''' mask, display format and right alignment of a dollar amount.
''' </summary>
<ToolboxItem(True)> Public Class AETextEditSpecial
    Inherits DevExpress.XtraEditors.TextEdit

    Public Enum menmSpecialTypes
        None
        DollarValue
    End Enum

    Private mintAESpecialType As menmSpecialTypes = menmSpecialTypes.None

    <Category("AgExpert"),
    DefaultValue(GetType(menmSpecialTypes), "None"),
    Description("A special type.")>
    Public Property AESpecialType() As menmSpecialTypes
        Get
            Return Me.mintAESpecialType
        End Get
        Set(ByVal value As menmSpecialTypes)
            Me.mintAESpecialType = value
        End Set
    End Property

End Class
