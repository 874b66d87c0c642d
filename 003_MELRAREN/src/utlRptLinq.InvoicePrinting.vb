' Builds the printable line list for one invoice transaction from its stored transaction detail
' rows. Matching rows become clsLinqInvoice objects, which are rounded and totalled and then
' split: surcharge detail rows are set aside by row group, and every other row is returned. A
' second pass adds each set-aside surcharge quantity to the main row of the same group, so a
' surcharge shows up only as extra quantity on that row and not as its own line.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Diagnostics.CodeAnalysis
Imports System.Linq.Expressions
Imports System.Data.SqlClient
Imports System.Collections.Generic

Partial Friend Class utlRptLinq

    Public Shared Function GetReportData_InvoicePrinting(strTransactionId As String) As List(Of clsLinqInvoice)

        Dim linqReturnResults = New List(Of clsLinqInvoice)
        ' Holds one surcharge detail row per DetailRowGroup, and Dictionary.Add throws if two such
        ' rows share a group.
        Dim lstSurcharges = New Dictionary(Of Integer, clsLinqInvoice)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext()

            ' Only detail types I, E, F, N, K, S and D of the given transaction are read, and the
            ' unit price is taken from the screen amount.
            Dim lstResults = dc.TransactionDetails.Where(Function(td) _
                td.TransactionID = strTransactionId And
                (td.TransactionDetailType = "I" Or
                td.TransactionDetailType = "E" Or
                td.TransactionDetailType = "F" Or
                td.TransactionDetailType = "N" Or
                td.TransactionDetailType = "K" Or
                td.TransactionDetailType = "S" Or
                td.TransactionDetailType = "D")). _
                Select(Function(td) New clsLinqInvoice With {
                            .TransactionId = td.TransactionID,
                            .TransactionDetailType = td.TransactionDetailType,
                            .Quantity = GetInvoiceAmountFromDetail(td.TransactionDetailType, td.Column, td.Quantity),
                            .QuantityLabel = td.QuantityLabel,
                            .UnitPrice = td.ScreenAmount,
                            .GST = GetInvoiceGSTPSTAmountFromDetail(td.TransactionDetailType, td.ScreenGSTAmount),
                            .PST = GetInvoiceGSTPSTAmountFromDetail(td.TransactionDetailType, td.ScreenPSTAmount),
                            .Amount = td.ScreenAmount * GetInvoiceAmountFromDetail(td.TransactionDetailType, td.Column, td.Quantity), 'invoice (printing), always grab the sceen amount (as the mm per gallon differs from GX75 to 42), GX42 had a default adjustment value saved on the GX42
                            .Description = td.Description,
                            .DetailRowGroup = td.DetailRowGroup,
                            .DetailRowType = td.DetailRowType}).ToList()

            'handle surcharges. We need to add the quantity to the mm, but not the price change amount
            For Each result In lstResults
                result.Amount = utlCmn.Round(result.Amount)
                ' Total is the rounded amount plus the projected GST and PST.
                result.Total = result.Amount + result.GST + result.PST
                If (result.TransactionDetailType = "S" Or
                    result.TransactionDetailType = "D") And
                    result.DetailRowType = "D" Then
                    ' Surcharge detail rows are left out of the result, and their quantity is used
                    ' only in the pass below.
                    lstSurcharges.Add(result.DetailRowGroup, result)
                Else
                    linqReturnResults.Add(result)
                End If
            Next

            For Each result In linqReturnResults
                If result.DetailRowType = "M" And
                    lstSurcharges.ContainsKey(result.DetailRowGroup) Then

                    With result
                        .Quantity += lstSurcharges(result.DetailRowGroup).Quantity
                        ' The unit price stays the same and GST and PST are not recalculated, so
                        ' only the amount changes: with a price of 2.50, a quantity of 10 and a
                        ' surcharge quantity of 4, the quantity becomes 14 and the amount 35.00.
                        .Amount = utlCmn.Round(.UnitPrice * .Quantity)
                        .Total = .Amount + .GST + .PST
                    End With
                End If
            Next
        End Using

        ' The list is empty when no detail rows match.
        Return linqReturnResults

    End Function

End Class
