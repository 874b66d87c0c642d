''' <summary>
''' A grid row reported by its key (ID) and its position in the data source list (Index).
''' </summary>
Public Class AEIDIndexEventArgs
    Inherits AEEventArgs

#Region "Class Level Fields"
    Private mstrID As String
    Private mintIndex As Integer
#End Region

    Public Sub New(strID As String, intIndex As Integer, strText As String)
        MyBase.New(strText)
        mstrID = strID
        mintIndex = intIndex
    End Sub

    Public ReadOnly Property ID As String
        Get
            Return mstrID
        End Get
    End Property

    Public ReadOnly Property Index As Integer
        Get
            Return mintIndex
        End Get
    End Property
End Class
