' A form that imports a transfer file picked by the user and runs it through mgrGXSync. When the
' form is shown it opens the file picker, and the Import button is enabled only once a file is
' selected. The sync's tick events drive the progress bar. After the sync, a PDF report is built
' from the sync log, the accountant notes and any transactions added by the import, then its bytes
' are stored as a synchronization report. The form closes on most outcomes.
Imports System.IO

Friend Class frmGXSyncAccountantCopy
    Implements MELRAREN.IAEForm

    ' 1182921328    Import of Accountant's Copy data completed successfully.
    ' -1370613741   There is no data to import.
    ' -61098937 Import Accountant's Copy
    ' -58925423 Accountant's Copy Data File:
    ' 1944376462    Import
    ' -78056245 Close

    Private WithEvents mobjSync As mgrGXSync

    ''' <summary>
    ''' Runs setup, strings, controls and button state in that order. On an exception it records the
    ''' error and returns False.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Try

            AESetupBase(Me)

            SetGUIStrings()

            SetControls()

            Enable()

        Catch ex As Exception

            glbError.SetError(ex, -1, "", "", "")
            Return False

        End Try

        Return True

    End Function

    Private Sub SetGUIStrings()

        Text = utlMsg.GetString(-61098937, "", "", "")
        lblFileLabel.agxText = utlMsg.GetString(-58925423, "", "", "")
        btnImport.Text = utlMsg.GetString(1944376462, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")

    End Sub

    Private Sub SetControls()
        filAccountantsCopy.AESetup(utlMsg.GetString(-377388917, ".agextransfer", "", ""), utlMsg.GetString(-2000393821, "", "", ""), prxFinance.LastAccountantDirectory, False)
        prbMain.Visible = False
    End Sub

    Private Sub Enable()

        ' Import stays disabled until the picker holds a non-empty path; AEModified calls this
        ' again on each change.
        If filAccountantsCopy.AEValue = String.Empty Then
            btnImport.Enabled = False
            Exit Sub
        End If

        btnImport.Enabled = True

    End Sub

    Private Sub DoImport()

        ' One above the current maximum audit number is the first number a new transaction can
        ' get; with a maximum of 500 this gives 501.
        Dim intPreImportMaxNo As Integer = mgrGXTransactions.GetMaxAuditNumber + 1
        Dim rptSyncAccountant As GrapeCity.ActiveReports.Document.SectionDocument = Nothing

        ' Assigning the WithEvents field before Sync lets the tick handlers below update the
        ' progress bar during the import.
        mobjSync = New mgrGXSync

        If Not mobjSync.Sync(filAccountantsCopy.AEValue) Then
            glbError.ShowError()
            Exit Sub
        End If

        Dim lstLog As List(Of clsGXSynchronizationLog) = mobjSync.Log
        Dim intPostImportMaxNo As Integer = mgrGXTransactions.GetMaxAuditNumber

        ' "Nothing to import" needs both an empty log and no new audit numbers; a maximum still at
        ' 500 means 501 - 1 = 500.
        If (lstLog.Count = 0 And (intPreImportMaxNo - 1 = intPostImportMaxNo)) Then
            utlMsg.ShowMessage(-1370613741, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Close()
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' With no log entries and no notes, rptSyncAccountant stays Nothing and the transaction
        ' report, if any, becomes the whole document.
        If (lstLog.Count > 0 Or mgrGXSystemSettings.Settings.AccountantNotes <> String.Empty) Then

            Dim rptReport As New rptAccountantSyncReport With {.DataSource = lstLog, .AccountantNotes = mgrGXSystemSettings.Settings.AccountantNotes}
            rptReport.Run()

            rptSyncAccountant = rptReport.Document

        End If

        Dim rptTransactionFilter As New clsReportTransactionFilter
        ' The filter covers only the transactions added by this import; if the maximum went from
        ' 500 to 507 that is 501 through 507.
        rptTransactionFilter.FilterByAuditNumberRange(intPreImportMaxNo, intPostImportMaxNo)

        Dim lstTransactions As List(Of clsLinqTransaction) = utlRptLinq.GetReportData_Transaction(rptTransactionFilter, False)

        If (lstTransactions IsNot Nothing AndAlso lstTransactions.Count <> 0) Then

            Dim rptReport As New rptTransaction With {.DrillDownActive = False, .DataSource = lstTransactions}
            rptReport.Run()

            If (rptSyncAccountant Is Nothing) Then
                rptSyncAccountant = rptReport.Document
            Else
                ' Appending pages joins both reports into a single PDF.
                rptSyncAccountant.Pages.AddRange(rptReport.Document.Pages)
            End If

        End If


        ' The same path is read back below to store the PDF's bytes.
        Dim strExportPath As String = Format(Now, "yyyyMMdd") & utlMsg.GetString(-1230532134, "", "", "")

        ' A failure with this one error code shows the error and carries on; any other failure
        ' closes the form without a message.
        If (Not utlReport.ExportReportToTempPDFAndOpen(rptSyncAccountant, strExportPath)) Then

            If (glbError.ErrorCode = -875988668) Then

                glbError.ShowError()

            Else

                Close()
                Exit Sub

            End If

        End If

        Dim fleGXSynchronizationReport As New FileInfo(strExportPath)

        Dim lngReportLength As Long = fleGXSynchronizationReport.Length
        Dim bytReportFileContents As Byte()
        ' Reads the whole exported file, using the length taken from FileInfo.
        Using flsSyncReportFileStream As New FileStream(strExportPath, FileMode.Open, FileAccess.Read), brdSyncReportReader As New BinaryReader(flsSyncReportFileStream)
            bytReportFileContents = brdSyncReportReader.ReadBytes(CInt(lngReportLength))
        End Using

        Dim objSynchronizationReport As New clsGXSynchronizationReports With {.DateCreated = Now, .ReportData = bytReportFileContents}

        ' If the insert fails, the error is shown and the form closes without the success message.
        If (Not mgrGXSynchronizationReports.InsertSynchronizationReport(objSynchronizationReport)) Then

            glbError.ShowError()
            Close()
            Exit Sub

        End If

        utlMsg.ShowMessage(1182921328, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
        Close()

    End Sub

    Private Sub btnImport_agxClick(sender As Object, e As EventArgs) Handles btnImport.Click

        DoImport()

    End Sub

    Private Sub btnClose_agxClick(sender As Object, e As EventArgs) Handles btnClose.Click

        Close()

    End Sub

    Private Sub mobjSync_OneTick(strMsg As String) Handles mobjSync.OneTick

        ' Stops at Maximum so extra ticks never push Value out of range.
        If (prbMain.Value < prbMain.Maximum) Then prbMain.Value += 1

    End Sub

    Private Sub mobjSync_SetTick(strMsg As String, intPosition As Integer) Handles mobjSync.SetTick

        ' A position of -1 fills the bar.
        If intPosition = -1 Then
            prbMain.Value = prbMain.Maximum
        Else
            prbMain.Value = intPosition
        End If

    End Sub

    Private Sub mobjSync_StartTick(strMsg As String, intPositions As Integer) Handles mobjSync.StartTick

        ' The bar is 1-based, so intPositions positions map to values 1 through intPositions.
        prbMain.Minimum = 1
        prbMain.Maximum = intPositions
        prbMain.Value = 1
        prbMain.Visible = True

    End Sub

    Private Sub frmGXImportAccountantCopy_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        filAccountantsCopy.AEShowPicker()

    End Sub

    Private Sub filAccountantsCopy_AEModified(sender As Object, e As EventArgs) Handles filAccountantsCopy.AEModified

        Enable()

    End Sub

End Class
