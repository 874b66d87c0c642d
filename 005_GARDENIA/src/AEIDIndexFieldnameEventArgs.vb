''' <summary>
''' A grid cell reported by its row's key and data source index and by its column's field name.
''' </summary>
Public Class AEIDIndexFieldnameEventArgs
    Inherits AEIDIndexEventArgs

#Region "Class Level Fields"
    Private mstrFieldName As String
#End Region

    Public Sub New(strID As String, intIndex As Integer, strFieldName As String, strText As String)
        MyBase.New(strID, intIndex, strText)
        mstrFieldName = strFieldName
    End Sub

    Public ReadOnly Property FieldName As String
        Get
            Return mstrFieldName
        End Get
    End Property
End Class
