''' <summary>
''' List item with a String ID, such as a one-letter code. The program's own item classes
''' inherit it and add their fields.
''' </summary>
Public Class AEListItemString
    Inherits AEListItemBase(Of String)

    Public Sub New(ByVal strID As String, ByVal strEnglishText As String, ByVal strFrenchText As String)
        MyBase.New(strID, strEnglishText, strFrenchText)
    End Sub

    Public Sub New(ByVal strID As String, ByVal strText As String)
        MyBase.New(strID, strText)
    End Sub

    Public Sub New(ByVal strID As String)
        MyBase.New(strID)
    End Sub

End Class
