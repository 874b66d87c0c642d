' Builds the rows of a cheque report from a transaction's "M" detail rows, then appends a summary
' row and folds any overflow into a right-hand column. Each row's amount passes through the tax
' subtotal helper, is totalled with GST and PST, is sign-adjusted, and is added into the summary
' row. Rows past the eighteenth are copied onto the right side of earlier rows, so at most
' eighteen rows are returned.
Imports System.Text

Partial Friend Class utlRptLinq


    Public Shared Function GetReportData_Cheque(ByVal objTransaction As clsGXTransactions) As List(Of clsLinqChequeLine)

        Using DB As clsDbDataContext = glbConnections.Connection.CreateDataContext

            Dim cheques = (From td In DB.TransactionDetails _
                          Where td.TransactionID = objTransaction.TransactionID And td.DetailRowType = "M" _
                          Select New clsLinqChequeLine With {.TransactionDetailTypeLeft = td.TransactionDetailType() _
                                                        , .AmountLeft = If(td.TransactionDetailType = "Y" And td.Column = "D" Or td.TransactionDetailType = "H" And td.Column = "C", td.Amount, If(td.TransactionDetailType = "Y" And td.Column = "C" Or td.TransactionDetailType = "H" And td.Column = "D", td.Amount * -1, td.ScreenAmount)) _
                                                        , .GSTLeft = td.ScreenGSTAmount _
                                                        , .PSTLeft = td.ScreenPSTAmount _
                                                        , .TaxCodeLeft = td.TaxCode _
                                                        , .ColumnLeft = td.Column _
                                                        , .DescriptionLeft = If((From td2 In DB.TransactionDetails Where td2.TransactionID = td.TransactionIDBeingPaidOff And td2.TransactionDetailType = "E" Select td2.Description).FirstOrDefault(), td.Description()) _
                                                        , .InvoiceLeft = If((From t In DB.Transactions Where t.TransactionID = td.TransactionIDBeingPaidOff Select t.Reference).FirstOrDefault(), objTransaction.Reference())}).ToList()


            ' The summary row starts at zero and is added after the loop, so it is always the last
            ' row.
            Dim empty = New clsLinqChequeLine With {.DescriptionLeft = utlMsg.GetString(utlMsgBase.Reports.InvoicesPaid, "", "", "")}
            For Each cheque As clsLinqChequeLine In cheques
                cheque.AmountLeft = GetSubTotalForAmountsAndTaxCode(cheque.AmountLeft, cheque.TaxCodeLeft, cheque.GSTLeft, cheque.PSTLeft)
                cheque.TotalLeft = cheque.AmountLeft + cheque.GSTLeft + cheque.PSTLeft

                ' The signs are flipped before accumulating, so the summary row sums the same
                ' signed values that the rows show.
                If mgrGXStatic.StTransactionDetailType(cheque.TransactionDetailTypeLeft).DefaultColumn() = "C" Then
                    cheque.AmountLeft *= -1
                    cheque.GSTLeft *= -1
                    cheque.PSTLeft *= -1
                    cheque.TotalLeft *= -1
                End If
                empty.AmountLeft += cheque.AmountLeft
                empty.GSTLeft += cheque.GSTLeft
                empty.PSTLeft += cheque.PSTLeft
                empty.TotalLeft += cheque.TotalLeft
            Next
            cheques.Add(empty)

            ' For example, with 22 rows, rows 18 to 21 become the right halves of rows 0 to 3,
            ' then are removed, leaving 18 rows.
            If cheques.Count > 18 Then
                For i As Integer = 18 To cheques.Count - 1
                    cheques(i - 18).CopyToRight(cheques(i))
                Next
                cheques.RemoveRange(18, cheques.Count - 18)
            End If

            Return cheques
        End Using
    End Function

End Class
