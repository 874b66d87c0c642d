Imports DevExpress.XtraEditors.Repository
Imports GARDENIA
Imports Xunit

''' <summary>
''' The editable grid of the inventory screens.
''' </summary>
Public Class GridTests

    <Fact>
    Public Sub StatusColumn_ShowsOneImagePerRowStatus()
        Dim grd As New AEGrid
        grd.AESetup(True, False)
        ' Only Warning gets a message, yet four images are expected: the image list holds one
        ' image per row status, not one per dictionary entry.
        grd.AEAddStatusColumn("RowStatus", New Dictionary(Of Integer, String) From {{AEGrid.menmRowStatus.Warning, "Check the account."}})

        Dim col = CType(grd.MainView, DevExpress.XtraGrid.Views.Grid.GridView).Columns("RowStatus")
        Dim ctlEdit = DirectCast(col.ColumnEdit, RepositoryItemImageComboBox)
        Assert.Equal(4, DirectCast(ctlEdit.SmallImages, ImageList).Images.Count)
    End Sub

End Class
