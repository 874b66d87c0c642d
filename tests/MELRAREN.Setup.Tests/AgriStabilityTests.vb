''' <summary>
''' The AgriStability worksheet's screens (area H): the receivables tab (frmCAISRec) inside
''' frmCAIS, and the PEI resale accounts dialog (frmCAISResale) over mgrGXAgriStability.
''' </summary>
Public Class AgriStabilityTests

    <Fact>
    Public Sub ResaleDialogListsTheInventoryAccountsAndKeepsTheCheckedOnesForTheYear()
        Using objFile As New NewDataFile("PE")
            Dim objYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
            ' The dialog's grid is expected to hold one row per account this call returns, so the
            ' row-count check below relies on the same type "V" filter.
            Dim lstInventory As List(Of clsGXAccounts) = mgrGXAccounts.GetAccountsByType("V", True)
            ' Guards the later lstInventory(0) lookups, which would otherwise fail with an index
            ' error instead of a clear assertion.
            Assert.NotEmpty(lstInventory)

            Using frm As New frmCAISResale With {.FiscalYear = objYear}
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                Assert.Equal(lstInventory.Count, frm.flxGrid.agxRowCount)
                ' RowOf finds the row by the account ID in its ID column, so the check lands on
                ' the first inventory account wherever the grid sorted it; the check box lives in
                ' the description column.
                frm.flxGrid.SetCellCheck(RowOf(frm.flxGrid, frmCAISResale.menmCols.intAccountID, lstInventory(0).AccountID), frmCAISResale.menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
                frm.Show()
                ' Closing with DialogResult OK is what the read-back after the Using block relies
                ' on to find the checked account saved.
                frm.DialogResult = DialogResult.OK
                frm.Close()
            End Using
            ' Comparing with a one-element array demands exactly one resale account for the year,
            ' the one checked.
            Assert.Equal({lstInventory(0).AccountID}, mgrGXAgriStability.GetResaleAccounts(objYear.FiscalYearID).Select(Function(x) x.AccountID).ToArray())

            ' Opened again, the saved account shows checked.
            Using frm As New frmCAISResale With {.FiscalYear = objYear}
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                Assert.Equal(C1.Win.C1FlexGrid.CheckEnum.Checked, frm.flxGrid.GetCellCheck(RowOf(frm.flxGrid, frmCAISResale.menmCols.intAccountID, lstInventory(0).AccountID), frmCAISResale.menmCols.intDescription))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub WorksheetShowsTheReceivablesTabWithTheProvincesColumns()
        Using objFile As New NewDataFile("PE")
            ' The worksheet's columns follow this preference, set apart from the data file's own
            ' province.
            mgrGXPreferences.Settings.AgriStabilityProvince = "PE"
            Using frm As New frmCAIS
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                ' PEI shows no code, starting amount or change; the ending amount stays.
                With frm.mfrmCaisRec.cflxMain
                    ' A display width of 0 hides columns 1, 4 and 6; column 5 must stay visible.
                    Assert.Equal({0, 0, 0}, { .Cols(1).WidthDisplay, .Cols(4).WidthDisplay, .Cols(6).WidthDisplay})
                    Assert.NotEqual(0, .Cols(5).WidthDisplay)
                End With
            End Using
        End Using
    End Sub

End Class
