''' <summary>
''' Setup, Enterprises: frmGXEnterpriseList and frmGXEnterpriseEdit over
''' mgrGXEnterprises; frmEnterpriseSelectMulti picks among the active ones.
''' </summary>
Public Class EnterpriseTests

    ''' <summary>
    ''' Types the values into the edit form and presses Save, as the user does.
    ''' </summary>
    Private Shared Function SaveThroughForm(ByVal objEnterprise As clsGXEnterprises, ByVal strName As String) As clsGXEnterprises
        Using frm As New frmGXEnterpriseEdit
            ' Nothing makes the form add an enterprise; passing an existing one edits it, as the
            ' ID check in the list test shows.
            frm.Enterprise = objEnterprise
            frm.Show()
            frm.txtDescription.agxText = strName
            frm.btnSave.PerformClick()
            ' An OK result means the save went through; the form's Enterprise then returns the
            ' saved object, carrying its ID.
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Return frm.Enterprise
        End Using
    End Function

    <Fact>
    Public Sub ListShowsTheEnterprisesAddedAndEditedThroughTheEditForm()
        Using objFile As New NewDataFile
            Dim objAdded As clsGXEnterprises = SaveThroughForm(Nothing, "Cow-calf")
            Assert.True(objAdded.IsActive)
            ' A clone is passed so the form works on a copy; getting the same EnterpriseID back
            ' proves it updated rather than added.
            Dim objEdited As clsGXEnterprises = SaveThroughForm(objAdded.Clone(), "Cow-calf herd")
            Assert.Equal(objAdded.EnterpriseID, objEdited.EnterpriseID)

            Using frm As New frmGXEnterpriseList
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                ' The list shows every enterprise, so its row count matches GetListAll rather than
                ' the active list.
                Assert.Equal(mgrGXEnterprises.GetListAll().Count, frm.flxMain.agxRowCount)
                ' menmCols gives the grid's column numbers, so the lookup does not hard-code them.
                Dim intRow As Integer = RowOf(frm.flxMain, frmGXEnterpriseList.menmCols.EnterpriseID, objAdded.EnterpriseID)
                Assert.True(intRow > 0)
                Assert.Equal("Cow-calf herd", CStr(frm.flxMain(intRow, frmGXEnterpriseList.menmCols.Description)))
                ' Closed as the program closes it, so its resize timer stops with it.
                frm.Show()
                frm.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ANameIsRequiredAndUnique()
        Using objFile As New NewDataFile
            Dim objFirst As New clsGXEnterprises("Grain", "", True)
            Assert.True(mgrGXEnterprises.InsertEnterprise(objFirst), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

            ' An empty description is refused with a Business code, not with an Enterprise code
            ' like the uniqueness rule below.
            Assert.False(mgrGXEnterprises.InsertEnterprise(New clsGXEnterprises("", "", True)))
            Assert.Equal(utlMsgBase.Business.ErEnName, glbError.ErrorCode)

            Assert.False(mgrGXEnterprises.InsertEnterprise(New clsGXEnterprises("Grain", "", True)))
            Assert.Equal(utlMsgBase.Enterprise.EnterpriseDescriptionMustBeUnique, glbError.ErrorCode)

            ' Its own name again is no clash on update.
            objFirst.Notes = "Barley"
            ' Changing only Notes keeps the description "Grain", which must not count as a clash
            ' with itself.
            Assert.True(mgrGXEnterprises.UpdateEnterprise(objFirst), glbError.ErrorMessage)
        End Using
    End Sub

    <Fact>
    Public Sub MultiSelectFillsTheCallersListWithTheCheckedEnterprises()
        Using objFile As New NewDataFile
            Dim objActive As New clsGXEnterprises("Hogs", "", True)
            Assert.True(mgrGXEnterprises.InsertEnterprise(objActive), glbError.ErrorMessage)
            ' One active and one inactive enterprise, so the multi-select can be shown to offer
            ' only the first.
            Assert.True(mgrGXEnterprises.InsertEnterprise(New clsGXEnterprises("Sold off", "", False)), glbError.ErrorMessage)

            Dim lstSelected As New List(Of clsGXEnterprises)
            Using frm As New frmEnterpriseSelectMulti
                ' The form receives the caller's list and fills it when it closes with OK.
                Assert.True(frm.InitializeForm(lstSelected, -1))
                ' Only the active enterprises are offered.
                Assert.Equal(mgrGXEnterprises.GetListActive().Count, frm.flxGrid.agxRowCount)
                Dim intRow As Integer = RowOf(frm.flxGrid, frmEnterpriseSelectMulti.menmCols.intID, objActive.EnterpriseID)
                ' The grid's first data row can be 0 here, so the test accepts any row found
                ' rather than requiring one above 0.
                Assert.True(intRow >= 0)
                frm.flxGrid.SetCellCheck(intRow, frmEnterpriseSelectMulti.menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
                frm.Show()
                ' Setting OK before Close is what makes the form copy the checked rows into
                ' lstSelected; the tick is on the description column.
                frm.DialogResult = DialogResult.OK
                frm.Close()
            End Using
            ' Only the checked active enterprise ends up in the caller's list.
            Assert.Equal({objActive.EnterpriseID}, lstSelected.Select(Function(x) x.EnterpriseID).ToArray())
        End Using
    End Sub

End Class
