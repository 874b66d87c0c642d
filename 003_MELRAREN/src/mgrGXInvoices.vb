' Prints an invoice for a transaction on the preferred invoice printer and, once printing
' succeeds, marks the transaction as printed. The string overload loads the transaction by key and
' hands it to the object overload. The object overload checks the printer name and copy count,
' builds the report through frmInvoicePrintRptDlg, and prints it via a frmReportViewer. It then
' saves HasBeenPrinted, returning False on any failure.
Imports GrapeCity.ActiveReports

Friend Class mgrGXInvoices

    Public Shared Function PrintInvoice(strTransactionID As String) As Boolean
        ' An empty ID or an unknown transaction returns False without recording an error.
        If strTransactionID = String.Empty Then Return False

        Dim objTran As clsGXTransactions = mgrGXTransactions.GetByKey(strTransactionID)

        If objTran Is Nothing Then
            Return False
        End If

        Return PrintInvoice(objTran)
    End Function

    Public Shared Function PrintInvoice(obj As clsGXTransactions) As Boolean
        Dim strPrinterName As String = (mgrGXPreferences.Settings()).GetInvoicePrinterOrDefault()

        If strPrinterName Is Nothing OrElse strPrinterName.Length = 0 Then
            glbError.SetError(-894508324)
            Return False
        End If

        Dim intCopiesToPrint As Integer = (mgrGXPreferences.Settings()).InvoiceCopiesToPrint

        ' A copy count of zero is reported with the same error code as a missing printer.
        If intCopiesToPrint = 0 Then
            glbError.SetError(-894508324)
            Return False
        End If

        Using frm As New frmInvoicePrintRptDlg()
        frm.Transaction = obj
        frm.NumberCopies = intCopiesToPrint
        frm.InvoiceTemplate = (mgrGXPreferences.Settings()).InvoiceTemplate
        frm.PrinterName = strPrinterName

        Dim doc As GrapeCity.ActiveReports.Document.SectionDocument = frm.GetDocument()

        ' A report with no pages returns False without recording an error.
        If doc Is Nothing OrElse doc.Pages.Count = 0 Then
            Return False
        End If

        Using viewer As New frmReportViewer()
        viewer.Viewer1.Document = frm.GetDocument()
        If Not viewer.Viewer1.Document.Printer.PrinterSettings.IsValid Then
            glbError.SetError(-894508324)
            Return False
        End If

        Try
            If prxLanguage.IsEnglish() Then
                viewer.Viewer1.Document.Print(False, True)
            Else
                viewer.Viewer1.Document.Print(False, False)
            End If
        Catch ex As Drawing.Printing.InvalidPrinterException
            glbError.SetError(-894508324)
            Return False
        End Try

        ' The flag is set only after Print returns. If the save fails, the error is shown and
        ' False is returned even though the invoice was printed.
        obj.HasBeenPrinted = True
        If Not mgrGXTransactions.UpdateTransaction(obj, False) Then
            glbError.ShowError()
            Return False
        Else
            Return True
        End If
        End Using
        End Using

    End Function

End Class
