' Offsets child controls' tab order and tags, and opens the tax dropdown when it is entered by
' keyboard.
Imports DevExpress.XtraEditors

Friend Class usrTransactionEditLine

    Public Sub SetTabOrder(ByVal intOffset As Integer)
        For Each mctlControl As Control In Me.Controls
            If mctlControl.TabStop Then
                mctlControl.TabIndex += intOffset
            End If
            ' Tags shift by a tenth of the offset, so an offset of 20 adds 2.
            mctlControl.Tag = CInt(mctlControl.Tag) + intOffset / 10
        Next
    End Sub


    Private Sub mcboTdTax_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTdTax.Enter
        ' No pressed mouse button means focus arrived by keyboard.
        If Control.MouseButtons = 0 Then
            DirectCast(cboTdTax, PopupBaseEdit).ShowPopup()
        End If
    End Sub
End Class
