''' <summary>
''' Setup, Capital Assets and Setup, CCA Schedule: frmCapitalAssetSetup and
''' frmCapitalCostAllowanceSetup list what frmCapitalAssetEdit and frmCapitalCostAllowanceEdit
''' save through mgrGXCapitalAssets and mgrGXCCASchedule.
''' </summary>
Public Class CapitalAssetTests

    ''' <summary>
    ''' Searches every CCA schedule for the one whose class number equals strClassNumber; First
    ''' throws when none matches, so these tests depend on a new data file already holding class
    ''' "8".
    ''' </summary>
    Private Shared Function Schedule(ByVal strClassNumber As String) As clsGXCCASchedule
        Return mgrGXCCASchedule.GetDictionaryCCASchedulesAll().Values.First(Function(x) x.ClassNumber = strClassNumber)
    End Function

    ''' <summary>
    ''' Builds an unsaved asset under class 8, bought on 1 June 2024 for 10000, adjusted cost equal
    ''' and fully business use, so each test changes only the field it means to check.
    ''' </summary>
    Private Shared Function NewAsset(ByVal strDescription As String) As clsGXCapitalAssets
        Return New clsGXCapitalAssets With {.CCAScheduleID = Schedule("8").CCAScheduleID, .Description = strDescription,
                                            .PurchaseDate = New Date(2024, 6, 1), .OriginalCost = 10000, .AdjustedCost = 10000, .BusinessPercent = 100}
    End Function

    ''' <summary>
    ''' Adds an asset, renames it through the manager, then opens the setup screen to find it listed
    ''' by the new name under its class node.
    ''' </summary>
    <Fact>
    Public Sub RegisterListsTheAssetsAddedAndEditedUnderTheirClass()
        Using objFile As New NewDataFile
            Dim objAsset As clsGXCapitalAssets = NewAsset("Tractor")
            ' The setup check runs before the insert, as the edit screen would run it; when either
            ' call returns False, glbError supplies the failure text shown by the assertion.
            Assert.True(mgrGXCapitalAssets.CheckCapitalAssetForSetup(objAsset), glbError.ErrorMessage)
            Assert.True(mgrGXCapitalAssets.InsertCapitalAsset(objAsset), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            objAsset.Description = "Tractor 4WD"
            ' The description changes after the insert, so the grid can show "Tractor 4WD" only if
            ' the update was stored, not just the insert.
            Assert.True(mgrGXCapitalAssets.UpdateCapitalAsset(objAsset, Nothing), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

            Using frm As New frmCapitalAssetSetup
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                ' Column 1 holds the asset ID and column 4 its description; RowOf returns -1 when
                ' the ID is absent, which fails the next check.
                Dim intRow As Integer = RowOf(frm.cflxMain, 1, objAsset.CapitalAssetID)
                Assert.True(intRow > 0)
                Assert.Equal("Tractor 4WD", CStr(frm.cflxMain(intRow, 4)))
                ' Grouped by class: a node row names class 8.
                Assert.Contains(Enumerable.Range(0, frm.cflxMain.Rows.Count), Function(r) frm.cflxMain.Rows(r).IsNode AndAlso CStr(frm.cflxMain(r, 0)) = "8")
                ' With at least this asset listed, the Edit button is expected to be enabled once
                ' the form is initialized.
                Assert.True(frm.btnEdit.Enabled)
                ' Closed as the program closes it, so its resize timer stops with it.
                frm.Show()
                frm.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Covers the setup check's purchase-date rule, the class required on insert, and the guard
    ''' against deleting a class an asset uses.
    ''' </summary>
    <Fact>
    Public Sub AssetsAreDatedBeforeTheYearAndNeedAClassWhichThenStays()
        Using objFile As New NewDataFile
            Dim objAsset As clsGXCapitalAssets = NewAsset("Baler")
            objAsset.PurchaseDate = New Date(2025, 3, 1)
            ' Only the purchase date differs from an asset that passes the check, so ErCaDate
            ' comes from moving the date to 1 March 2025 alone.
            Assert.False(mgrGXCapitalAssets.CheckCapitalAssetForSetup(objAsset))
            Assert.Equal(utlMsgBase.CapitalAssets.ErCaDate, glbError.ErrorCode)

            objAsset = NewAsset("Baler")
            ' An empty schedule ID is refused by the insert itself, without the setup check, and
            ' with the general foreign-key code rather than a capital-asset code.
            objAsset.CCAScheduleID = ""
            Assert.False(mgrGXCapitalAssets.InsertCapitalAsset(objAsset))
            Assert.Equal(CInt(utlMsgBase.DatagenNew.ForeignKeyRequired), glbError.ErrorCode)

            ' A class in use by an asset is not deleted.
            Assert.True(mgrGXCapitalAssets.InsertCapitalAsset(NewAsset("Baler")), glbError.ErrorMessage)
            ' CanDelete is asked about class 8 only after an asset references it; the failure text
            ' shows whatever code glbError held.
            Assert.False(mgrGXCCASchedule.CanDelete(Schedule("8")), CStr(glbError.ErrorCode))
            Assert.Equal(CInt(utlMsgBase.CapitalAssets.ErCCADelact), glbError.ErrorCode)
        End Using
    End Sub

    ''' <summary>
    ''' Inserts class 43 with a year row, updates that row's beginning balance, and checks what the
    ''' schedule screen's two grids show.
    ''' </summary>
    <Fact>
    Public Sub ScheduleListsEachClassWithItsYearAndTheClassesAddedAndEdited()
        Using objFile As New NewDataFile
            ' The new class's year row is tied to the current fiscal year, the same year the
            ' screen lists.
            Dim strYearID As String = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear().FiscalYearID
            Dim objEight As clsGXCCASchedule = Schedule("8")
            ' Class 43 borrows class 8's two accounts, which differ from each other, so the
            ' same-accounts rule is not triggered.
            Dim objNew As New clsGXCCASchedule("43", objEight.BookValueAccountID, objEight.AccumulatedDepreciationAccountID)
            ' A user rate of 20 lies within the maximum of 30; the last test shows 25 against a
            ' maximum of 20 refused.
            Dim objYear As New clsGXCCAScheduleYears With {.FiscalYearID = strYearID, .BeginningBalance = 1500, .MaximumCCADepreciationRate = 30, .UserDepreciationRate = 20}
            Assert.True(mgrGXCCASchedule.CheckCCAScheduleAndYear(objNew, objYear), glbError.ErrorMessage)
            Assert.True(mgrGXCCASchedule.InsertCCAScheduleAndYear(objNew, objYear, False, False), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            ' The balance moves from 1500 to 2500, so reading 2500 from the grid proves that the
            ' year update reached the screen.
            objYear.BeginningBalance = 2500
            Assert.True(mgrGXCCASchedule.UpdateCCAScheduleAndYear(objNew, objYear, False, False), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

            Using frm As New frmCapitalCostAllowanceSetup
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                Dim intClasses As Integer = mgrGXCCASchedule.GetDictionaryCCASchedulesAll().Count
                ' The classes are split between flxMain and flx101, so only the sum of their row
                ' counts equals the number of schedules.
                Assert.Equal(intClasses, frm.flxMain.agxRowCount + frm.flx101.agxRowCount)
                ' Opening the year gave every class its row for the year.
                Assert.Equal(intClasses, mgrGXCCASchedule.GetDictionaryYearsByFiscalYear(strYearID).Count)
                ' In flxMain, column 0 holds the schedule ID, column 1 the class number and column
                ' 2 the year's beginning balance.
                Dim intRow As Integer = RowOf(frm.flxMain, 0, objNew.CCAScheduleID)
                Assert.Equal("43", CStr(frm.flxMain(intRow, 1)))
                Assert.Equal(2500D, CDec(frm.flxMain(intRow, 2)))
                ' Closed as the program closes it, so its resize timer stops with it.
                frm.Show()
                frm.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Each check alters one thing from a valid class 43 and expects its own error code.
    ''' </summary>
    <Fact>
    Public Sub AClassNeedsAFreeNumberTwoAccountsAndARateWithinTheMaximum()
        Using objFile As New NewDataFile
            Dim objEight As clsGXCCASchedule = Schedule("8")
            Dim objYear As New clsGXCCAScheduleYears With {.MaximumCCADepreciationRate = 20, .UserDepreciationRate = 20}

            Assert.False(mgrGXCCASchedule.CheckCCAScheduleAndYear(New clsGXCCASchedule("8", objEight.BookValueAccountID, objEight.AccumulatedDepreciationAccountID), objYear), CStr(glbError.ErrorCode))
            Assert.Equal(CInt(utlMsgBase.CapitalAssets.ErCCAClassdup), glbError.ErrorCode)
            ' "08" is refused with ErCCAClassno rather than the duplicate code given for "8".
            Assert.False(mgrGXCCASchedule.CheckCCAScheduleAndYear(New clsGXCCASchedule("08", objEight.BookValueAccountID, objEight.AccumulatedDepreciationAccountID), objYear), CStr(glbError.ErrorCode))
            Assert.Equal(CInt(utlMsgBase.CapitalAssets.ErCCAClassno), glbError.ErrorCode)
            ' The book value account is passed for both accounts, which gives
            ' ErCCAConfirmSameAccounts.
            Assert.False(mgrGXCCASchedule.CheckCCAScheduleAndYear(New clsGXCCASchedule("43", objEight.BookValueAccountID, objEight.BookValueAccountID), objYear), CStr(glbError.ErrorCode))
            Assert.Equal(CInt(utlMsgBase.CapitalAssets.ErCCAConfirmSameAccounts), glbError.ErrorCode)
            objYear.UserDepreciationRate = 25
            ' With class 43 and two distinct accounts, the only change left is the user rate of 25
            ' against a maximum of 20.
            Assert.False(mgrGXCCASchedule.CheckCCAScheduleAndYear(New clsGXCCASchedule("43", objEight.BookValueAccountID, objEight.AccumulatedDepreciationAccountID), objYear), CStr(glbError.ErrorCode))
            Assert.Equal(CInt(utlMsgBase.CapitalAssets.ErCCAUserrate), glbError.ErrorCode)

            ' The manager refuses a class number in use too.
            Assert.False(mgrGXCCASchedule.InsertCCAScheduleAndYear(New clsGXCCASchedule("8", objEight.BookValueAccountID, objEight.AccumulatedDepreciationAccountID),
                                                                  New clsGXCCAScheduleYears, False, False), CStr(glbError.ErrorCode))
            ' The insert repeats the duplicate check itself, even with an empty year object, so
            ' skipping CheckCCAScheduleAndYear does not let a used number through.
            Assert.Equal(utlMsgBase.CapitalAssets.ErCCAClassdup, glbError.ErrorCode)
            ' And an edit that gives a class another class's number.
            Dim objOther As clsGXCCASchedule = mgrGXCCASchedule.GetDictionaryCCASchedulesAll().Values.First(Function(x) x.ClassNumber <> "8" And x.ClassNumber <> "10.1")
            objOther.ClassNumber = "8"
            Assert.False(mgrGXCCASchedule.UpdateCCASchedule(objOther, False, False), CStr(glbError.ErrorCode))
            Assert.Equal(utlMsgBase.CapitalAssets.ErCCAClassdup, glbError.ErrorCode)
        End Using
    End Sub

End Class
