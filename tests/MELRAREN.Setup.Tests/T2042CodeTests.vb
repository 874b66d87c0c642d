''' <summary>
''' The T2042 code list (area H), opened from an account's T2042 picker: lists the codes of an
''' account type kept through mgrGXT2042Codes and returns the one selected.
''' </summary>
Public Class T2042CodeTests

    <Fact>
    Public Sub ListShowsTheCodesAddedAndEditedAndReturnsTheOneSelected()
        ' Each step asserts with glbError's message and exception text joined, so a failed insert
        ' or update shows its reason in the test output.
        Using objFile As New NewDataFile
            Dim objWheat As New clsGXT2042Codes(9371, "Wheat", "I")
            Assert.True(mgrGXT2042Codes.InsertT2042Code(objWheat), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            ' The description is changed on the same object before the update, so the list must
            ' show the new text and not the inserted one.
            objWheat.Description = "Winter wheat"
            Assert.True(mgrGXT2042Codes.UpdateT2042Code(objWheat), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

            Using frm As New frmT2042CodeList
                ' The checks run in the callback handed to ShowAndClose along with the ShowDialog
                ' call, and dlgResult is what that call returns once Select closes the dialog.
                Dim dlgResult As DialogResult =
                    ShowAndClose(frm, Function() frm.ShowDialog("I"),
                                 Sub()
                                     ' The grid must hold as many rows as the manager lists for
                                     ' account type I.
                                     Assert.Equal(mgrGXT2042Codes.GetListByAccountType("I").Count, frm.flxMain.agxRowCount)
                                     ' The row is located by the code's ID column rather than by a
                                     ' fixed position in the list.
                                     Dim intRow As Integer = RowOf(frm.flxMain, frmT2042CodeList.menmCols.T2042CodeID, objWheat.T2042CodeID)
                                     ' The CodeString column joins code and description with a
                                     ' spaced dash: 9371 and Winter wheat give 9371 - Winter
                                     ' wheat.
                                     Assert.Equal("9371 - Winter wheat", CStr(frm.flxMain(intRow, frmT2042CodeList.menmCols.CodeString)))
                                     ' Setting Row moves the highlight to the row that the Select
                                     ' click then returns.
                                     frm.flxMain.Row = intRow
                                     frm.btnSelect.PerformClick()
                                 End Sub)
                Assert.Equal(DialogResult.OK, dlgResult)
                ' T2042Code is read after the dialog has closed but before the Using block
                ' disposes the form.
                Assert.Equal(objWheat.T2042CodeID, frm.T2042Code.T2042CodeID)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ACodeIsUniqueNeedsADescriptionAndStaysWhileAnAccountUsesIt()
        Using objFile As New NewDataFile
            Dim objWheat As New clsGXT2042Codes(9371, "Wheat", "I")
            Assert.True(mgrGXT2042Codes.InsertT2042Code(objWheat), glbError.ErrorMessage)

            ' The same code, description and type a second time is refused as a duplicate.
            Assert.False(mgrGXT2042Codes.InsertT2042Code(New clsGXT2042Codes(9371, "Wheat", "I")))
            Assert.Equal(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, glbError.ErrorCode)
            ' A new code number with an empty description is refused with the required-value code.
            Assert.False(mgrGXT2042Codes.InsertT2042Code(New clsGXT2042Codes(9370, "", "I")))
            Assert.Equal(utlMsgBase.DatagenNew.ForeignKeyRequired, glbError.ErrorCode)

            ' Linking any postable income account to the code puts the code in use.
            Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAllAccounts().First(Function(x) x.TypeCode = "I" AndAlso x.IsPostable)
            objAccount.T2042CodeID = objWheat.T2042CodeID
            Assert.True(mgrGXAccounts.UpdateAccount(objAccount), glbError.ErrorMessage)
            ' Delete is refused while an account points at the code.
            Assert.False(mgrGXT2042Codes.DeleteT2042Code(objWheat))
            Assert.Equal(utlMsgBase.DatagenNew.UsedByAnotherTable, glbError.ErrorCode)
        End Using
    End Sub

    ''' <summary>The picker of T2042 expense codes lists the built-in expense codes and returns the one picked.</summary>
    <Fact>
    Public Sub ExpenseCodePickerReturnsTheCodePicked()
        Using objFile As New NewDataFile
            ' The code is compared as text because the picker's SelectedID is a string.
            Dim strCode As String = mgrGXT2042Codes.GetListBuiltInByAccountType("E").First().Code.ToString
            Using frm As New frmPicker
                Assert.True(frm.InitializeForm(frmPicker.menmPickerType.T2042CodeExpense, False, False))
                Dim dlgResult As DialogResult = ShowAndClose(frm, Function() frm.ShowDialog(),
                                                             Sub()
                                                                 ' The row is picked by its code text before OK is
                                                                 ' clicked.
                                                                 frm.grdPicker.AESelectItem(strCode)
                                                                 frm.btnOk.PerformClick()
                                                             End Sub)
                Assert.Equal(DialogResult.OK, dlgResult)
                Assert.Equal(strCode, frm.SelectedID)
            End Using
        End Using
    End Sub

End Class
