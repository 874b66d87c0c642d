''' <summary>
''' Prints one cheque for a transaction. It takes the configured cheque printer, builds the report
''' document, and stops with False if there is no printer, the document is empty, or the printer
''' settings are invalid. It then prints through a viewer form, with the second Print flag depending
''' on IsEnglish. Only after printing succeeds does it set HasBeenPrinted and save the transaction,
''' reporting a failed save through ShowError. The viewer is disposed in the Finally block on every
''' exit after it is created. If the save fails, the in-memory object still keeps HasBeenPrinted set
''' to True.
''' </summary>
Friend Class mgrGXCheques

    Public Shared Function PrintCheque(obj As clsGXTransactions) As Boolean
        Dim strChequePrinter As String = mgrGXPreferences.Settings.GetChequePrinterOrDefault()

        If strChequePrinter Is Nothing OrElse strChequePrinter.Length = 0 Then
            SetError(-894508324)
            Return False
        End If

        Dim srcSection As GrapeCity.ActiveReports.Document.SectionDocument = New frmChequePrintRptDlg() With {
            .Transaction = obj,
            .ChequeNumber = obj.Reference,
            .PrinterName = strChequePrinter
        }.GetDocument()
        If srcSection Is Nothing OrElse srcSection.Pages.Count = 0 Then
            Return False
        End If

        Dim frmRptViewer As frmReportViewer = New frmReportViewer()
        Try
        frmRptViewer.Viewer1.Document = srcSection

        If Not frmRptViewer.Viewer1.Document.Printer.PrinterSettings.IsValid Then
            SetError(-894508324)
            Return False
        End If

        Try
            If IsEnglish() Then
                frmRptViewer.Viewer1.Print(False, True)
            Else
                frmRptViewer.Viewer1.Print(False, False)
            End If
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            SetError(-894508324)
            Return False
        End Try

        obj.HasBeenPrinted = True

        If Not mgrGXTransactions.UpdateTransaction(obj, False) Then
            ShowError()
            Return False
        End If
        Finally
            frmRptViewer.Dispose()
        End Try

        Return True
    End Function

End Class
