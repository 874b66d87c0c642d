''' <summary>
''' Setup, Business Setup through mgrGXBusinessInformation, and Setup, Fiscal Years
''' through frmGXFiscalYears's buttons, whose new year and year end need an activated program.
''' </summary>
Public Class BusinessFiscalYearTests

    <Fact>
    Public Sub BusinessInformationIsSavedAndInvalidValuesRefused()
        Using objFile As New NewDataFile
            ' Edits go to a clone, so the cached Settings change only when
            ' UpdateBusinessInformation accepts them.
            Dim objInfo As clsGXBusinessInformation = mgrGXBusinessInformation.Settings.Clone()
            objInfo.CompanyName = "Prairie Farm Ltd"
            objInfo.Province = "ON"
            objInfo.GSTName = "HST"
            objInfo.GSTRate = 0.13D
            objInfo.GSTRegistrationNumber = "123456789RT0001"
            Assert.True(mgrGXBusinessInformation.UpdateBusinessInformation(objInfo), glbError.ErrorCode & " " & glbError.ExceptionMessage)
            Assert.Equal({"Prairie Farm Ltd", "ON", "123456789RT0001"}, {mgrGXBusinessInformation.Settings.CompanyName, mgrGXBusinessInformation.Settings.Province, mgrGXBusinessInformation.Settings.GSTRegistrationNumber})
            Assert.Equal("HST", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.GST))

            ' Each call clones the current settings, applies one bad change, and expects the
            ' update refused with that error code; the code is also the assertion message, so a
            ' failure shows which case broke.
            Dim Refused = Sub(subChange As Action(Of clsGXBusinessInformation), intCode As Integer)
                              Dim objBad As clsGXBusinessInformation = mgrGXBusinessInformation.Settings.Clone()
                              subChange(objBad)
                              Assert.False(mgrGXBusinessInformation.UpdateBusinessInformation(objBad), CStr(intCode))
                              Assert.Equal(intCode, glbError.ErrorCode)
                          End Sub
            Refused(Sub(x) x.CompanyName = "", utlMsgBase.Business.ErBuConame)
            Refused(Sub(x) x.GSTRate = 1.5D, utlMsgBase.Business.ErBuGSTRateInvalid)
            Refused(Sub(x) x.PSTRate = -0.07D, utlMsgBase.Business.ErBuPSTRateInvalid)
            Refused(Sub(x) x.GSTName = "", utlMsgBase.DatagenNew.StringTooSmallForField)
            ' Five characters are refused while the three-character "HST" above was saved, which
            ' bounds GSTName's length.
            Refused(Sub(x) x.GSTName = "HSTAX", utlMsgBase.DatagenNew.StringTooLargeForField)
            ' Seventeen characters are refused; the fifteen-character number saved above fits.
            Refused(Sub(x) x.GSTRegistrationNumber = "123456789RT000123", utlMsgBase.DatagenNew.StringTooLargeForField)
            ' None of the refused updates may have reached Settings.
            Assert.Equal("Prairie Farm Ltd", mgrGXBusinessInformation.Settings.CompanyName)

            ' The screen saves, then closes without asking again.
            Using frm As New frmGXBusinessInformation
                frm.Show()
                frm.txtCompanyName.agxText = "Walk Farm"
                frm.btnSave.PerformClick()
                frm.Close()
                ' Still visible would mean Close was held back by a question after the save.
                Assert.False(frm.Visible)
            End Using
            Assert.Equal("Walk Farm", mgrGXBusinessInformation.Settings.CompanyName)
        End Using
    End Sub

    <Fact>
    Public Sub AnAccountantsCopyKeepsItsBusinessInformationWhenTheScreenCloses()
        Using objFile As New NewDataFile
            Dim strProvince As String = mgrGXBusinessInformation.Settings.Province
            ' Settings are static and shared by every test, so the Finally puts this flag back
            ' even when an assertion fails.
            mgrGXSystemSettings.Settings.IsAccountantCopy = True
            Try
                ' Save is off; closing after a change, with the save question answered Yes, keeps nothing either.
                Using frm As New frmGXBusinessInformation, objAnswer As New MessageAnswer(DialogResult.Yes)
                    frm.Show()
                    ' Pending messages are processed before Save's enabled state is read.
                    Application.DoEvents()
                    Assert.False(frm.btnSave.Enabled)
                    ' Always a different province: MB, or SK when the file is already MB.
                    frm.cboProvince.AEValue = If(strProvince = "MB", "SK", "MB")
                    frm.Close()
                End Using
            Finally
                mgrGXSystemSettings.Settings.IsAccountantCopy = False
            End Try
            Assert.Equal(strProvince, mgrGXBusinessInformation.Settings.Province)
        End Using
    End Sub

    <Fact>
    Public Sub NewYearAndYearEndAreRefusedUntilActivatedThenAdded()
        Using objFile As New NewDataFile
            Dim intActivate As Integer
            ' Counts only observer refreshes sent for activation, so each refused button adds one.
            Dim subCount As New clsObserver.RefreshEventHandler(Sub(sender, e) If sender.Equals(mgrGXObserver.enmObserverMessages.iActivate) Then intActivate += 1)
            AddHandler mgrGXObserver.GetObserver().Refresh, subCount
            Try
                ' Confirmations are answered Yes; the tip on optional features the new year shows is closed.
                Using frm As New frmGXFiscalYears, objAnswer As New MessageAnswer(DialogResult.Yes), objTip As New FormAnswer(Of frmTips)(Sub(x) x.DialogResult = DialogResult.OK)
                    frm.Show()
                    ' Not activated: both buttons show the error and ask for activation; nothing changes.
                    Assert.Equal(mgrGXStatic.genmActivationMode.NotActivated, mgrGXActivation.ActivationMode)
                    frm.btnCreateNewYear.PerformClick()
                    frm.txtFiscalYearEnd.AEValue = New Date(2025, 6, 30)
                    frm.btnApplyEdit.PerformClick()
                    ' Each of the two clicks raised one activation refresh and one message.
                    Assert.Equal({2, 2}, {intActivate, objAnswer.Count})
                    Assert.Equal(New Date(2025, 12, 31), mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearEnd)

                    ' Switched directly on the activation object; the Finally restores
                    ' NotActivated so later tests see the program unactivated.
                    mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedClientMode
                    Try
                        frm.btnCreateNewYear.PerformClick()
                        Dim objNew As clsGXFiscalYears = mgrGXFiscalYears.GetMostRecentFiscalYear()
                        ' The new year follows the 2025 calendar year: 2026-01-01 to 2026-12-31.
                        Assert.Equal({New Date(2026, 1, 1), New Date(2026, 12, 31)}, {objNew.FiscalYearBegin, objNew.FiscalYearEnd})
                        Assert.Equal(objNew.FiscalYearID, mgrGXBusinessInformation.Settings.CurrentFiscalYearID)

                        ' An end outside the latest year is refused; one inside ends it there and adds the year after.
                        frm.txtFiscalYearEnd.AEValue = New Date(2027, 1, 31)
                        ' 2027-01-31 lies past the latest year's end of 2026-12-31, so nothing
                        ' changes.
                        frm.btnApplyEdit.PerformClick()
                        Assert.Equal(New Date(2026, 12, 31), mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearEnd)
                        frm.txtFiscalYearEnd.AEValue = New Date(2026, 6, 30)
                        ' 2026-06-30 lies inside 2026, so that year now ends there and a
                        ' twelve-month year from 2026-07-01 to 2027-06-30 is added.
                        frm.btnApplyEdit.PerformClick()
                        Assert.Equal({New Date(2026, 7, 1), New Date(2027, 6, 30)}, {mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearBegin, mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearEnd})
                        Assert.Equal(New Date(2026, 6, 30), mgrGXFiscalYears.GetFiscalYears(objNew.FiscalYearID).FiscalYearEnd)
                        ' Once activated, neither button sent another activation refresh.
                        Assert.Equal(2, intActivate)
                    Finally
                        mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated
                    End Try
                    frm.Close()
                End Using
            Finally
                ' The observer is static, so the handler must come off or it would keep counting
                ' in later tests.
                RemoveHandler mgrGXObserver.GetObserver().Refresh, subCount
            End Try
        End Using
    End Sub

End Class
