''' <summary>
''' List item with an Integer ID, such as an enum value or a count. The program's own item classes
''' inherit it and add their fields.
''' </summary>
Public Class AEListItemInteger
    Inherits AEListItemBase(Of Integer)

    Public Sub New(ByVal intID As Integer, ByVal strEnglishText As String, ByVal strFrenchText As String)
        MyBase.New(intID, strEnglishText, strFrenchText)
    End Sub

    Public Sub New(ByVal intID As Integer, ByVal strText As String)
        MyBase.New(intID, strText)
    End Sub

    Public Sub New(ByVal intID As Integer)
        MyBase.New(intID)
    End Sub

End Class
