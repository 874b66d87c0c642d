' Mouse event data that copies the button, click count, position and wheel delta from an existing
' MouseEventArgs and adds a grid hit-test result to them.
Option Strict On
Option Explicit On

Imports C1.Win.C1FlexGrid

Friend Class MouseHitEventArgs
    Inherits MouseEventArgs
    Public ReadOnly Property HitTest() As C1.Win.C1FlexGrid.HitTestInfo
        Get
            Return mobjHitTest
        End Get
    End Property
    Private mobjHitTest As C1.Win.C1FlexGrid.HitTestInfo

    Public Sub New(ByVal e As MouseEventArgs, ByVal objHitTest As C1.Win.C1FlexGrid.HitTestInfo)
        MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
        Me.mobjHitTest = objHitTest
    End Sub
End Class
