''' <summary>
''' A user control whose SetTabOrder shifts each tab-stop child's TabIndex by an offset and adds a
''' tenth of that offset to every child's Tag.
''' </summary>
Friend Class usrPointOfSaleEditLine
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub SetTabOrder(ByVal intOffset As Integer)
        For Each ctlControl As Control In Me.Controls
            If ctlControl.TabStop = True Then
                ctlControl.TabIndex = ctlControl.TabIndex + intOffset
            End If
            ' Division is floating-point, so Tag 3 with offset 25 becomes 5.5, and a later CInt
            ' call rounds it.
            ctlControl.Tag = CInt(ctlControl.Tag) + intOffset / 10
        Next
    End Sub

End Class
