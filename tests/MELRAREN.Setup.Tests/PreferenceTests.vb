''' <summary>
''' Setup, Preferences through mgrGXPreferences.UpdatePreferences, and its Optional
''' Features tab: frmShowHideFeatures maps its tree onto the Show* flags.
''' </summary>
Public Class PreferenceTests

    <Fact>
    Public Sub PreferencesAreSavedAndAPasswordOver8CharactersRefused()
        Using objFile As New NewDataFile
            Dim objPref As clsGXPreferences = mgrGXPreferences.Settings.Clone()
            objPref.Password = "farm2025"
            Assert.True(mgrGXPreferences.UpdatePreferences(objPref), glbError.ErrorCode & " " & glbError.ExceptionMessage)
            mgrGXPreferences.Refresh()
            Assert.Equal("farm2025", mgrGXPreferences.Settings.Password)

            objPref = mgrGXPreferences.Settings.Clone()
            objPref.Password = "farm20251"
            Assert.False(mgrGXPreferences.UpdatePreferences(objPref))
            Assert.Equal(utlMsgBase.DatagenNew.StringTooLargeForField, glbError.ErrorCode)
            mgrGXPreferences.Refresh()
            Assert.Equal("farm2025", mgrGXPreferences.Settings.Password)
        End Using
    End Sub

    <Fact>
    Public Sub OptionalFeaturesSetTheShowFlagsAndTheMenusButPayrollOnlyWhenActivated()
        Using objFile As New NewDataFile
            Using frm As New frmShowHideFeatures, frmMain As New frmMainMenu
                Assert.True(frm.InitializeForm(), CStr(glbError.ErrorCode))
                frm.Show()
                For Each blnOn As Boolean In {True, False}
                    For Each objNode As TreeNode In frm.trvShowHideFeatures.Nodes
                        objNode.Checked = blnOn
                        For Each objChild As TreeNode In objNode.Nodes
                            objChild.Checked = blnOn
                        Next
                    Next
                    Dim objPref As clsGXPreferences = mgrGXPreferences.Settings.Clone()
                    objPref.ShowPayroll = True
                    frm.MapToObject(objPref)
                    Assert.All({objPref.ShowEnterprises, objPref.ShowCapitalAssets, objPref.ShowBankRec, objPref.ShowCheques, objPref.ShowBudget, objPref.ShowCashflow, objPref.ShowDataImport, objPref.ShowDataExport},
                               Sub(x) Assert.Equal(blnOn, x))
                    ' Payroll is not activated: its flag is left as it was, and its menu stays hidden.
                    Assert.True(objPref.ShowPayroll)

                    ' Saved, the flags show or hide the menus (iPreferencesChanged runs MenuEnable).
                    Assert.True(mgrGXPreferences.UpdatePreferences(objPref), CStr(glbError.ErrorCode))
                    frmMain.MenuEnable()
                    Assert.Equal({blnOn, blnOn, blnOn, False}, {frmMain.mnuSeEnterprises.Links(0).Visible, frmMain.mnuMgBudget.Links(0).Visible, frmMain.mnuTxRptCCA.Links(0).Visible, frmMain.subPayroll.Links(0).Visible})
                Next
                frm.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Preferences in the main window, 500 (beyond its range) in the backup-days box, then a left press
    ''' on Save, on the Password box (a C1 text box) or on the "Show next audit #" tick box: the press
    ''' moves the focus, the days box shows its range error, and the button comes up while the error is
    ''' up (on the main window, as the display gives it). After OK, the next click, on the Hide radio,
    ''' goes there: Save is not clicked and nothing is saved.
    ''' </summary>
    <Theory>
    <InlineData("Save")>
    <InlineData("Password")>
    <InlineData("TickBox")>
    Public Sub BadValueLeftByAPress_TheNextClickGoesWhereAimed(ByVal strPressed As String)
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            utlPressCapture.Start()     ' as the program's start does
            Dim frm As New frmGXPreferences With {.MdiParent = frmMain}
            Assert.True(frm.InitializeForm(), CStr(glbError.ErrorCode))
            frmMain.Show()
            frm.Show()
            frm.chkUsePassword.AEValue = True
            Dim intDays As Integer = mgrGXPreferences.Settings.BackupReminderDays
            Dim lstShown As New HashSet(Of Form)
            Using objOk As New FormAnswer(Of Form)(Sub(f) If lstShown.Add(f) Then PostMessage(frmMain.Handle, &H202, IntPtr.Zero) Else f.DialogResult = DialogResult.OK)
                frm.ctxtBackupReminderDays.Focus()
                frm.ctxtBackupReminderDays.Text = "500"
                Dim dicPressed As New Dictionary(Of String, Control) From {{"Save", frm.btnSave}, {"Password", frm.ctxtPassword},
                    {"TickBox", frm.chkShowNextTransactionNumber.Controls.OfType(Of CheckBox)().Single()}}
                Click(dicPressed(strPressed).Handle, False)
                Click(frm.optShowReversedFalse.Handle, True)
            End Using
            Assert.Equal((False, True, intDays), (frm.IsDisposed, frm.optShowReversedFalse.Checked, mgrGXPreferences.Settings.BackupReminderDays))
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Preferences keeps its tab strip when laid out larger before it is shown, as when
    ''' it is reopened at a saved size: its InitializeForm sets up the resizing (AESetupResize) and
    ''' the program's resize pass sets the headers' height from the ratio recorded there. Without a
    ''' header height to record (no window yet), the strip came out 0 high under Mono and Optional
    ''' Features could not be reached.
    ''' </summary>
    <Fact>
    Public Sub TabStripKeepsItsHeadersWhenResizedBeforeShown()
        Using objFile As New NewDataFile
            Using frm As New frmGXPreferences
                Assert.True(frm.InitializeForm(), CStr(glbError.ErrorCode))
                frm.Size = frm.MinimumSize + New Size(100, 100)
                frm.AEFormDoResize()
                frm.Show()
                Application.DoEvents()
                Assert.InRange(frm.tabMain.GetTabRect(0).Height, 10, 40)
                frm.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Preferences with the invoice and both report logos saved: a logo's Clear, then closing the
    ''' screen, asks to save (answered Yes), and the logo is saved cleared; the others stay.
    ''' </summary>
    <Theory>
    <InlineData("Invoice")>
    <InlineData("Left")>
    <InlineData("Right")>
    Public Sub LogoClearedThenClosed_AsksToSave_AndSavesItCleared(ByVal strLogo As String)
        Using objFile As New NewDataFile, bmp As New Bitmap(4, 4)
            Dim objPref As clsGXPreferences = mgrGXPreferences.Settings.Clone()
            objPref.InvoiceLogo = utlCmn.GetByteArrayAsJpegFromImage(bmp)
            objPref.ReportLogoLeft = objPref.InvoiceLogo
            objPref.ReportLogoRight = objPref.InvoiceLogo
            objPref.ShowPOS = True      ' the Invoices page shows with point of sale
            Assert.True(mgrGXPreferences.UpdatePreferences(objPref), CStr(glbError.ErrorCode))
            Using frm As New frmGXPreferences, objAnswer As New MessageAnswer(DialogResult.Yes)
                Assert.True(frm.InitializeForm(), CStr(glbError.ErrorCode))
                frm.Show()
                Application.DoEvents()
                Dim dicClear As New Dictionary(Of String, GARDENIA.AEButtonWithIcon) From {{"Invoice", frm.btnInvoiceLogoClear}, {"Left", frm.btnReportLogoLeftClear}, {"Right", frm.btnReportLogoRightClear}}
                frm.tabMain.SelectedTabPage = dicClear(strLogo).Parent
                Application.DoEvents()
                dicClear(strLogo).PerformClick()
                frm.Close()
                Assert.Equal(1, objAnswer.Count)
            End Using
            With mgrGXPreferences.Settings
                Assert.Equal({strLogo <> "Invoice", strLogo <> "Left", strLogo <> "Right"}, {.InvoiceLogo IsNot Nothing, .ReportLogoLeft IsNot Nothing, .ReportLogoRight IsNot Nothing})
            End With
        End Using
    End Sub

End Class
