''' <summary>
''' Event data holding one message string, which is given to the constructor and exposed read-only
''' through Text.
''' </summary>
Public Class AEEventArgs
    Inherits System.EventArgs

#Region "Class Level Fields"
    Private mstrText As String = String.Empty
#End Region

    Public Sub New(strText As String)
        mstrText = strText
    End Sub

    Public ReadOnly Property Text As String
        Get
            Return mstrText
        End Get
    End Property
End Class
