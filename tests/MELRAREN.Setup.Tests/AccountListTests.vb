''' <summary>
''' Setup, Chart of Accounts: frmGXAccountList lists the accounts and shows what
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
            Assert.Equal(CInt(utlMsgBase.Accounts.ErAcDescbad), glbError.ErrorCode)
            objAccount.Description = strDescription

            ' A mandatory account stays.
            Assert.False(mgrGXAccounts.DeleteAccount(lstAccounts.First(Function(x) x.IsMandatory)))
            Assert.Equal(CInt(utlMsgBase.Accounts.CantDeleteMandatoryAccounts), glbError.ErrorCode)

            ' Renumber onto a number in use, then into another category.
            Dim objOther As clsGXAccounts = lstAccounts.First(Function(x) x.AccountCategory = objAccount.AccountCategory AndAlso x.AccountID <> objAccount.AccountID)
            Assert.False(mgrGXAccounts.RenumberAccount(objAccount, objOther.AccountNumber))
            Assert.Equal(CInt(utlMsgBase.Accounts.ErAcRenumberAccountExists), glbError.ErrorCode)
            Dim intOtherCategory As Integer = If(objAccount.AccountNumber >= 500000, 198700, 598700)
            Assert.False(mgrGXAccounts.RenumberAccount(objAccount, intOtherCategory))
            Assert.Equal(CInt(utlMsgBase.Accounts.ErAcRenumberWrongCategory), glbError.ErrorCode)
            Assert.Equal(strDescription, mgrGXAccounts.GetAccount(objAccount.AccountID).Description)
        End Using
    End Sub

    ''' <summary>
    ''' An account's enterprise split (frmGXAccountEdit): the key typed on a split % cell starts the
    ''' edit as the cell's first character, so 6 then 0 give 60.
    ''' </summary>
    <Fact>
    Public Sub SplitCellKeepsTheFirstKeyTyped()
        Using objFile As New NewDataFile
            Dim objAccount As clsGXAccounts = FuelSplitToGrain()
            Using frm As New frmGXAccountEdit
                frm.Account = objAccount
                frm.Show()
                frm.flxEnterprises.Select(1, frmGXAccountEdit.menmColsEnt.Percent)
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.flxEnterprises, {New KeyPressEventArgs("6"c)})
                Assert.Equal("6", frm.flxEnterprises.Editor.Text)
                frm.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The split grid's last cell: Enter (KeyActionEnter MoveAcrossOut, which only Tab takes out of the
    ''' grid) keeps the focus in the grid, so no button after it gets the Enter; Tab (KeyActionTab
    ''' MoveAcrossOut) then goes on to the screen's next control, the active check box's own box, not
    ''' round the split panel to its add-enterprise button.
    ''' </summary>
    <Fact>
    Public Sub EnterInTheLastSplitCellStaysInTheGridAndTabGoesOn()
        Using objFile As New NewDataFile
            Dim objPref As clsGXPreferences = mgrGXPreferences.Settings.Clone()
            objPref.ShowEnterprises = True
            Assert.True(mgrGXPreferences.UpdatePreferences(objPref), glbError.ErrorMessage)
            Dim objAccount As clsGXAccounts = FuelSplitToGrain()
            Using frm As New frmGXAccountEdit
                frm.Account = objAccount
                frm.Show()
                frm.flxEnterprises.Select(1, frmGXAccountEdit.menmColsEnt.Percent)
                frm.ActiveControl = frm.flxEnterprises
                Dim objKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                objKeyDown.Invoke(frm.flxEnterprises, {New KeyEventArgs(Keys.Enter)})
                Assert.Same(frm.flxEnterprises, frm.ActiveControl)
                objKeyDown.Invoke(frm.flxEnterprises, {New KeyEventArgs(Keys.Tab)})
                Assert.Same(frm.chkIsActive, frm.ActiveControl.Parent)
                frm.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Fuel (5060) split 100% to a new Grain enterprise, as the split grid's tests start from.
    ''' </summary>
    Private Shared Function FuelSplitToGrain() As clsGXAccounts
        Dim objEnterprise As New clsGXEnterprises("Grain", "", True)
        Assert.True(mgrGXEnterprises.InsertEnterprise(objEnterprise), glbError.ErrorMessage)
        Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccountByAccountNumber(506000)
        Assert.True(mgrGXAccounts.UpdateAccount(objAccount, New List(Of clsGXEnterpriseSplits) From {New clsGXEnterpriseSplits With {.EnterpriseID = objEnterprise.EnterpriseID, .Percent = 100D}}), glbError.ErrorMessage)
        Return objAccount
    End Function

End Class
