''' <summary>
''' A navigation key pressed in one control for another control to act on.
''' </summary>
Public Class AENavigateEventArgs
    Inherits AEEventArgs

#Region "Class Level Fields"
    Private mintKey As Keys
#End Region

    Public Sub New(intKey As Keys, strText As String)
        MyBase.New(strText)
        mintKey = intKey
    End Sub

    Public ReadOnly Property Key As Keys
        Get
            Return mintKey
        End Get
    End Property
End Class
