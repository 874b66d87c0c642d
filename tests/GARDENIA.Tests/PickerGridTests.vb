Imports GARDENIA
Imports Xunit

''' <summary>
''' The picker grid of the pick-from-list dialog: it shows the items' names, filters them by the
''' typed text and hands back the chosen items.
''' </summary>
Public Class PickerGridTests

    <Fact>
    Public Sub PickerGrid_FiltersByText_AndHandsBackTheChosenItems()
        Dim lst As New List(Of AEListItemString) From {
            New AEListItemString("E1", "Barley field"),
            New AEListItemString("E2", "Cattle"),
            New AEListItemString("E3", "Oat field")}
        Using frm As New Form
            Dim grd As New AEPicker
            frm.Controls.Add(grd)
            frm.CreateControl()
            grd.AESetup(True)
            grd.AEAddKeyColumn(AEListItemBase(Of String).menmFields.ID.ToString)
            grd.AEAddColumn(AEListItemBase(Of String).menmFields.Name.ToString, "Enterprise", 320)
            grd.DataSource = lst

            grd.AESelectItems(New List(Of String) From {"E3", "E1"})
            Assert.Equal({"E1", "E3"}, grd.AEGetSelectedItems().Select(Function(x) x.ID).OrderBy(Function(x) x))

            Dim grv = CType(grd.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            grd.AEFilter("FIELD")
            Assert.Equal(2, grv.DataRowCount)
            Assert.Equal(Of Object)("Oat field", grv.GetRowCellValue(1, AEListItemBase(Of String).menmFields.Name.ToString))
        End Using
    End Sub

End Class
