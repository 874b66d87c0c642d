' Pairs a string-keyed list item with an account category: the ID and the English and French texts
' go to the base constructor, and the category is read and written through Category.
Option Explicit On 
Option Strict On

Namespace AEDB
    Friend Class clsGXAccountType
        Inherits agxListItemString

        ''' <summary>
        ''' Integer-backed enum field; the constructor always sets it, since the default 0 is no
        ''' genmAccountCategory member.
        ''' </summary>
        Protected mintCategory As AEDB.mgrGXStatic.genmAccountCategory

        Public Property Category() As AEDB.mgrGXStatic.genmAccountCategory
            Get
                Return mintCategory
            End Get
            Set(ByVal Value As AEDB.mgrGXStatic.genmAccountCategory)
                mintCategory = Value
            End Set
        End Property

        Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal intCategory As AEDB.mgrGXStatic.genmAccountCategory)
            MyBase.New(strID, strTextEnglish, strTextFrench)
            mintCategory = intCategory
        End Sub

    End Class

End Namespace
