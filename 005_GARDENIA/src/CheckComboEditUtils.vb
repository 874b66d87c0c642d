' Applies the shared drop-down settings to a checked combo box. The popup's minimum width is set
' to the control's width at the time of the call, and the value and display members are the ID and
' Text field names of the list item type.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Friend Class CheckComboEditUtils

    Public Shared Sub SetupDropDown(ByVal ctl As DevExpress.XtraEditors.CheckedComboBoxEdit)

        ctl.Properties.DropDownRows = 10
        ctl.Properties.TextEditStyle = TextEditStyles.Standard
        ctl.Properties.NullText = String.Empty
        ' Only the width changes; the existing minimum height is kept.
        ctl.Properties.PopupFormMinSize = New Size(ctl.Width, ctl.Properties.PopupFormMinSize.Height)
        ctl.Properties.ShowPopupCloseButton = False
        ctl.Properties.ValueMember = AEListItemBase(Of String).menmFields.ID.ToString
        ctl.Properties.DisplayMember = AEListItemBase(Of String).menmFields.Text.ToString

    End Sub

End Class
