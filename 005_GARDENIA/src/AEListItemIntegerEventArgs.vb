''' <summary>
''' Carries the list item that was chosen, e.g. the menu entry clicked in AEButtonMenu.
''' </summary>
Public Class AEListItemIntegerEventArgs
    Inherits System.EventArgs

#Region "Class Level Fields"
    Private mobjListItem As AEListItemInteger
#End Region

    Public Sub New(objListItem As AEListItemInteger)
        mobjListItem = objListItem
    End Sub

    Public ReadOnly Property ListItem As AEListItemInteger
        Get
            Return mobjListItem
        End Get
    End Property
End Class
