''' <summary>
''' Setup, Chart of Accounts (job C4): frmGXAccountList lists the accounts and shows what
''' frmGXAccountEdit and frmAccountRenumber save through mgrGXAccounts.
''' </summary>
Public Class AccountListTests

    <Fact>
    Public Sub ListShowsEveryAccountAndTheAccountsAddedAndEdited()
        Using objFile As New NewDataFile
            Using frm As New frmGXAccountList
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                Assert.Equal(mgrGXAccounts.GetAllAccounts().Count, frm.flxMain.agxRowCount)

                ' Add, as frmGXAccountEdit's defaults make a postable expense account.
                Dim objNew As New clsGXAccounts With {.ClassCode = "D", .TypeCode = "E", .GSTUsed = "N", .PSTUsed = "N",
                                                      .IsActive = True, .AccountNumber = 598700, .Description = "Test expense"}
                mgrGXCashFlow.SetSetupDefaults(objNew)
                objNew.PercentBusiness = 100
                Assert.True(mgrGXAccounts.InsertAccount(objNew), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                ' Edit: a new description.
                objNew.Description = "Test expense renamed"
                Assert.True(mgrGXAccounts.UpdateAccount(objNew), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

                frm.RefreshData(objNew.AccountID)
                Assert.Equal(mgrGXAccounts.GetAllAccounts().Count, frm.flxMain.agxRowCount)
                Assert.Equal(objNew.AccountID, CStr(frm.flxMain(frm.flxMain.Row, 0)))
                Assert.Equal("5987", CStr(frm.flxMain(frm.flxMain.Row, 5)))
                Assert.Equal("Test expense renamed", CStr(frm.flxMain(frm.flxMain.Row, 6)))
                ' Closed as the program closes it, so its resize timer stops with it.
                frm.Show()
                frm.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SaveDeleteAndRenumberRefuseWhatTheRulesForbid()
        Using objFile As New NewDataFile
            Dim lstAccounts As List(Of clsGXAccounts) = mgrGXAccounts.GetAllAccounts()

            ' A blank description.
            Dim objAccount As clsGXAccounts = lstAccounts.First(Function(x) x.ClassCode = "D" AndAlso Not x.IsMandatory)
            Dim strDescription As String = objAccount.Description
            objAccount.Description = ""
            Assert.False(mgrGXAccounts.UpdateAccount(objAccount))
            Assert.Equal(-903631249, glbError.ErrorCode)
            objAccount.Description = strDescription

            ' A mandatory account stays.
            Assert.False(mgrGXAccounts.DeleteAccount(lstAccounts.First(Function(x) x.IsMandatory)))
            Assert.Equal(764345196, glbError.ErrorCode)

            ' Renumber onto a number in use, then into another category.
            Dim objOther As clsGXAccounts = lstAccounts.First(Function(x) x.AccountCategory = objAccount.AccountCategory AndAlso x.AccountID <> objAccount.AccountID)
            Assert.False(mgrGXAccounts.RenumberAccount(objAccount, objOther.AccountNumber))
            Assert.Equal(200656850, glbError.ErrorCode)
            Dim intOtherCategory As Integer = If(objAccount.AccountNumber >= 500000, 198700, 598700)
            Assert.False(mgrGXAccounts.RenumberAccount(objAccount, intOtherCategory))
            Assert.Equal(1622048512, glbError.ErrorCode)
            Assert.Equal(strDescription, mgrGXAccounts.GetAccount(objAccount.AccountID).Description)
        End Using
    End Sub

End Class
