''' <summary>
''' Printing pay cheques: the print queue (frmGXChequePrint) lists the recorded pay cheque and
''' builds its cheque document as GetCheque does; the document shows the cheque's net pay; once
''' marked printed it leaves the queue.
''' </summary>
Public Class PrintChequeTests

    <Fact>
    Public Sub QueuedPayChequePrintsItsNetPay()
        Using objFile As New PayrollFile(2000D)
            Dim dicDeductions As Dictionary(Of String, Decimal) = objFile.PayCheque(New Date(2025, 3, 14))
            Dim decNet As Decimal = 2000D - dicDeductions.Values.Sum()

            Dim lstQueue As List(Of clsGXTransactions) = mgrGXTransactions.GetCheques(New Date(2025, 1, 1), New Date(2025, 12, 31), False)
            Dim objCheque As clsGXTransactions = Assert.Single(lstQueue)
            Assert.Equal(decNet, objCheque.Amount)

            Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings
            Dim dlgRpt As New frmChequePrintRptDlg With {.PrinterName = objPrefs.GetChequePrinterOrDefault, .ChequeTemplate = mgrGXChequeTemplate.GetByKey(objPrefs.ChequeTemplateID),
                                                        .Transaction = objCheque, .ChequeNumber = objCheque.Reference}
            Dim objDocument As GrapeCity.ActiveReports.Document.SectionDocument = dlgRpt.GetDocument
            Dim str As String = String.Join(vbLf, objDocument.Pages.Cast(Of Object).Select(Function(p) p.ToString()))
            Assert.Contains("****" & decNet.ToString("N2"), str)                       ' the cheque's amount box
            Assert.Contains(dicDeductions("F").ToString(), str)                        ' the stub's deductions

            ' Marked printed (MarkAsPrinted): it leaves the queue unless printed ones are included.
            objCheque.HasBeenPrinted = True
            Assert.True(mgrGXTransactions.UpdateTransaction(objCheque, True), PayrollFile.Why())
            Assert.Empty(mgrGXTransactions.GetCheques(New Date(2025, 1, 1), New Date(2025, 12, 31), False))
            Assert.Single(mgrGXTransactions.GetCheques(New Date(2025, 1, 1), New Date(2025, 12, 31), True))
        End Using
    End Sub

End Class
