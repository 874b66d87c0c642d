' Applies shared settings to a lookup editor: autocomplete search, no header or footer, a popup as
' wide as the control, and a single Text column. Values are bound through the ID member and shown
' through Text. Widths come from the control's width when the call is made.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Friend Class LookUpEditUtils

    Public Shared Sub SetupDropDown(ByVal ctl As DevExpress.XtraEditors.LookUpEdit)

        ctl.Properties.DropDownRows = 10
        ctl.Properties.TextEditStyle = TextEditStyles.Standard
        ctl.Properties.NullText = String.Empty
        ctl.Properties.PopupFormMinSize = New Size(ctl.Width, ctl.Properties.PopupFormMinSize.Height)
        ctl.Properties.PopupWidth = ctl.Width
        ctl.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        ctl.Properties.ShowFooter = False
        ctl.Properties.ShowHeader = False
        ' With this set, DropDownRows also caps how many rows the popup shows at once.
        ctl.Properties.UseDropDownRowsAsMaxCount = True
        ctl.Properties.ValueMember = AEListItemBase(Of String).menmFields.ID.ToString
        ctl.Properties.DisplayMember = AEListItemBase(Of String).menmFields.Text.ToString
        ' Clearing the columns first stops repeated calls from adding duplicate columns and leaves
        ' only the Text column visible.
        ctl.Properties.Columns.Clear()
        ctl.Properties.Columns.Add(New LookUpColumnInfo(AEListItemBase(Of String).menmFields.Text.ToString, ctl.Width))

    End Sub

End Class
