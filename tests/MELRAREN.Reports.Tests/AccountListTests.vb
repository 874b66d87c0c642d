''' <summary>
''' The account listings of the Setup menu: K12 chart of accounts (grid).
''' </summary>
Public Class AccountListTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub ChartOfAccountsGridListsTheStarterAccounts()
        Dim dlg As New frmChartOfAccountsRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        Dim str = GridText(dlg)
        Assert.Contains("Grain Sales", str)
        Assert.Contains("Machinery Repairs", str)
    End Sub

End Class
