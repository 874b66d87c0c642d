Imports System.IO

''' <summary>
''' The accountant's copy round trip: the client makes the copy, the accountant (the
''' Accountant edition) imports it, enters a transaction and notes and exports it, the client
''' imports the accountant's changes and undoes the copy.
''' </summary>
Public Class AccountantCopyTests

    Private Shared ReadOnly mdtmDivider As New Date(2025, 6, 30)

    ''' <summary>The accountant's side: imports strZip and opens the .agacc it extracts.</summary>
    Private Shared Function ImportClientFile(ByVal strZip As String) As String
        Dim strFolder As String = NewFolder()
        Assert.True(New mgrGXSyncUtils().ImportClientsCopy(strZip, strFolder), glbError.ErrorMessage)
        Dim strCopy As String = Path.Combine(strFolder, Path.ChangeExtension(Path.GetFileName(strZip), ".agacc"))
        Assert.True(utlGXDatabase.OpenDatabase(strCopy, True, True), glbError.ErrorMessage)
        Return strCopy
    End Function

    <Fact>
    Public Sub AccountantsChangesComeBackIntoTheClientFile_UndoLiftsTheDivider()
        Using objFile As New NewDataFile
            Dim strZip As String = String.Empty
            Assert.True(New mgrGXSyncUtils().CreateAccountantsCopy(mdtmDivider, NewFolder(), strZip), glbError.ErrorMessage)
            Assert.Equal(".agacctransfer", Path.GetExtension(strZip))
            Assert.Equal(mdtmDivider, mgrGXSystemSettings.Settings.DividerDate)
            Assert.False(mgrGXSystemSettings.Settings.IsAccountantCopy)
            utlGXDatabase.CloseDatabase()

            Dim strTransfer As String
            mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode
            Try
                Dim strCopy As String = ImportClientFile(strZip)
                Assert.True(mgrGXSystemSettings.Settings.IsAccountantCopy)
                Assert.True(InsertDeposit(New Date(2025, 5, 1)), glbError.ErrorMessage)
                Using frm As New frmGXAccountantNotes
                    Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                    frm.Show()
                    frm.txtAccountantNotes.agxText = "Check the fuel receipts"
                    frm.DialogResult = DialogResult.OK
                    frm.Close()
                End Using
                Dim strOut As String = NewFolder()
                Assert.True(New mgrGXSyncUtils().ExportClientsCopy(strCopy, strOut), glbError.ErrorMessage)
                strTransfer = Path.Combine(strOut, Path.ChangeExtension(Path.GetFileName(strCopy), ".agextransfer"))
                Assert.True(File.Exists(strTransfer))
                utlGXDatabase.CloseDatabase()
            Finally
                mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated
            End Try

            Assert.True(utlGXDatabase.OpenDatabase(objFile.FileName, True, True), glbError.ErrorMessage)
            ' With no report kept yet: nothing to choose, refused.
            Using frm As New frmAccountantChangesImportedRptDlg
                Assert.True(frm.InitializeReport(), glbError.ErrorMessage)
                Assert.False(frm.Generate())
                Assert.Equal(CInt(utlMsgBase.Reports.ErRptNothingtodo), glbError.ErrorCode)
            End Using
            ' File > Import Accountant's Copy: the merge, then its report kept in the file as a PDF.
            Using frm As New frmGXSyncAccountantCopy
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                frm.filAccountantsCopy.AEValue = strTransfer
                ' Its Import button's routine, with the form not shown (showing it opens the file picker).
                Answering(Sub() GetType(frmGXSyncAccountantCopy).GetMethod("DoImport", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing))
            End Using
            Dim lstReports As List(Of GARDENIA.AEListItemString) = mgrGXSynchronizationReports.GetReportsAsListItems()
            Assert.Single(lstReports)
            Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(mgrGXSynchronizationReports.GetByKey(lstReports(0).ID).ReportData, 0, 4))
            ' The imported changes report: the first kept report is chosen; its PDF is written out to open.
            Using frm As New frmAccountantChangesImportedRptDlg
                Assert.True(frm.InitializeReport(), glbError.ErrorMessage)
                Dim astrBefore As String() = Directory.GetFiles(Path.GetTempPath(), "*.pdf")
                Assert.True(frm.Generate())
                Dim astrNew = Directory.GetFiles(Path.GetTempPath(), "*.pdf").Except(astrBefore).ToList()
                Assert.Equal(mgrGXSynchronizationReports.GetByKey(lstReports(0).ID).ReportData, File.ReadAllBytes(Assert.Single(astrNew)))
            End Using
            Assert.Equal(1, TransactionCount())
            Assert.Equal(New Date(2025, 5, 1), prvGXTransactions.GetListAll()(0).TransactionDate)
            Assert.Equal("Check the fuel receipts", mgrGXSystemSettings.Settings.AccountantNotes)

            Assert.True(New mgrGXSyncUtils().UndoAccountantsCopy(), glbError.ErrorMessage)
            Assert.Equal(Date.MinValue, mgrGXSystemSettings.Settings.DividerDate)
        End Using
    End Sub

    ''' <summary>The copy's screen: the divider date typed in its box (which has no range) is kept when the box is left, and Save writes the copy.</summary>
    <Fact>
    Public Sub CreateScreen_KeepsTheTypedDividerDate_AndWritesTheCopy()
        Using objFile As New NewDataFile, frm As New frmGXCreateAccountantCopy
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            frm.dirExtractTo.AEValue = NewFolder()
            frm.Show()
            frm.txtDividerDate.Focus()
            frm.txtDividerDate.SelectionLength = frm.txtDividerDate.Text.Length
            frm.txtDividerDate.SelectedText = "2025-06-30"
            frm.btnSave.Focus()
            Answering(Sub() frm.btnSave.PerformClick())
            Assert.Equal(mdtmDivider, mgrGXSystemSettings.Settings.DividerDate)
            Assert.Single(Directory.GetFiles(frm.dirExtractTo.AEValue, "*.agacctransfer"))
        End Using
    End Sub

    <Fact>
    Public Sub AccountantsCopy_DividerAtTheLastYearEnd_AnAccountantsFileOutsideItsEdition_AndAnotherCopysChangesRefused()
        Using objFile As New NewDataFile
            Dim objSync As New mgrGXSyncUtils
            Dim strZip As String = String.Empty
            Assert.False(objSync.CreateAccountantsCopy(mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearEnd, NewFolder(), strZip))
            Assert.Equal(utlMsgBase.FiscalYears.DividerDateLastFiscalYearEndDate, glbError.ErrorCode)

            Assert.True(objSync.CreateAccountantsCopy(mdtmDivider, NewFolder(), strZip), glbError.ErrorMessage)
            Dim strFirst As String = strZip
            Assert.True(objSync.CreateAccountantsCopy(mdtmDivider, NewFolder(), strZip), glbError.ErrorMessage)
            utlGXDatabase.CloseDatabase()

            ' An accountant's copy opens in the Accountant edition only.
            Dim strFolder As String = NewFolder()
            Assert.True(objSync.ImportClientsCopy(strFirst, strFolder), glbError.ErrorMessage)
            Dim strCopy As String = Path.Combine(strFolder, Path.ChangeExtension(Path.GetFileName(strFirst), ".agacc"))
            Assert.False(utlGXDatabase.OpenDatabase(strCopy, True, True))
            Assert.Equal(CInt(glbError.enmErrorCode.GX_LicenseNotCurrent), glbError.ErrorCode)
            Assert.False(objSync.ImportClientsCopy(objFile.FileName, NewFolder()))
            Assert.Equal(utlMsgBase.AccountantSync.ErInvalidZip, glbError.ErrorCode)

            ' The client's file takes back only the changes of its latest copy.
            Dim strOut As String = NewFolder()
            Assert.True(objSync.ExportClientsCopy(strCopy, strOut), glbError.ErrorMessage)
            Assert.True(utlGXDatabase.OpenDatabase(objFile.FileName, True, True), glbError.ErrorMessage)
            Assert.False(New mgrGXSync().Sync(Path.Combine(strOut, Path.ChangeExtension(Path.GetFileName(strCopy), ".agextransfer"))))
            Assert.Equal(CInt(utlMsgBase.AccountantSync.ErDataFileNotLinked), glbError.ErrorCode)
            Assert.False(New mgrGXSync().Sync(strCopy))
            Assert.Equal(CInt(utlMsgBase.AccountantSync.ErInvalidZip), glbError.ErrorCode)
        End Using
    End Sub

End Class
