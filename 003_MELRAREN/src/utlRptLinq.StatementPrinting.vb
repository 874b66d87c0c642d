#Region "Imports"

Imports MELRAREN.mgrGXStatic
Imports System.Data.Linq

#End Region

Partial Friend Class utlRptLinq


    ''' <summary>
    ''' Builds the rows of a contact's statement for the period after dtmDateFrom up to dtmDateTo,
    ''' and returns the opening balance through previousBalance. The opening balance comes first,
    ''' from receivables still open as at dtmDateFrom. The charges in the period are then listed,
    ''' each followed by its detail lines. Payments made in the period against any charge dated up
    ''' to dtmDateTo are added after them. The combined rows are sorted so that each transaction's
    ''' rows are grouped by date. The ShowPaid flag and the ShowReversed preference decide which
    ''' receivables and payments are included.
    ''' </summary>
    Public Shared Function GetReportData_StatementPrinting(strContactId As String, dtmDateFrom As Date, dtmDateTo As Date, ShowPaid As Boolean, ByRef previousBalance As Decimal) As List(Of clsLinqStatement)

        ' Reversals are always left out here (False), so the opening balance does not change with
        ' the ShowReversed preference.
        Dim gcops As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetOpenReceivablesForContactIDAsAtDate(strContactId, dtmDateFrom, False)
        Dim gcopsq = From p In gcops
        previousBalance = gcopsq.Sum(Function(q) q.Balance)

        Dim ReverseTransactions As Boolean = mgrGXPreferences.Settings.ShowReversed

        ' With ShowPaid, fully settled receivables are kept as well, so their charges and payments
        ' still appear on the statement.
        If ShowPaid Then
            gcops = mgrGXChargesAndPayments.GetReceivablesForContactIDAsAtDate(strContactId, dtmDateTo, ReverseTransactions)
        Else
            gcops = mgrGXChargesAndPayments.GetOpenReceivablesForContactIDAsAtDate(strContactId, dtmDateTo, ReverseTransactions)
        End If

        Dim lst As New List(Of clsLinqStatement)

        Using db As clsDbDataContext = glbConnections.Connection.CreateDataContext

            ' Only charges dated strictly after dtmDateFrom are listed, since earlier ones are
            ' already in previousBalance. The join keeps only receivables with a matching
            ' Transactions row. Balance plus Payments shows the charge before payments, so 30
            ' outstanding with 70 paid shows as 100.
            Dim q1 = _
                 From
                    t In gcops
                 Join
                    tt In db.Transactions
                    On
                        t.TransactionID Equals tt.TransactionID
                 Where
                    t.TransactionDate > dtmDateFrom _
                    And t.TransactionDate <= dtmDateTo
                 Select
                    New clsLinqStatement With
                    {
                        .TransactionID = t.TransactionID,
                        .StatementSection = genmStatementReportSection.Charge,
                        .TransactionDate = t.TransactionDate,
                        .Reference = t.Reference,
                        .Description = t.Description,
                        .Balance = t.Balance + t.Payments
                    }
            lst = q1.ToList

            ' Detail rows carry no Balance, so they add text under a charge without changing the
            ' totals. Only the listed detail types are shown.
            Dim q1a = _
                 From
                    t In q1
                 Join
                    td In db.TransactionDetails
                    On
                        t.TransactionID Equals td.TransactionID
                 Where
                    td.TransactionDetailType = "I" _
                    Or td.TransactionDetailType = "E" _
                    Or td.TransactionDetailType = "F" _
                    Or td.TransactionDetailType = "N" _
                    Or td.TransactionDetailType = "K" _
                    Or td.TransactionDetailType = "S" _
                    Or td.TransactionDetailType = "D"
                 Select
                    New clsLinqStatement With
                    {
                        .TransactionID = t.TransactionID,
                        .StatementSection = genmStatementReportSection.ChargeDetail,
                        .TransactionDate = t.TransactionDate,
                        .Reference = t.Reference,
                        .Description = td.Description
                    }
            lst.AddRange(q1a.ToList)


            ' No lower date bound and no section are set here, because q2 only supplies the
            ' charges that payments in the period may settle.
            Dim q2 = _
                 From
                    t In gcops
                 Join
                    tt In db.Transactions
                    On
                        t.TransactionID Equals tt.TransactionID
                 Where
                    t.TransactionDate <= dtmDateTo
                 Select
                    New clsLinqStatement With
                    {
                        .TransactionID = t.TransactionID,
                        .TransactionDate = t.TransactionDate,
                        .Reference = t.Reference,
                        .Description = t.Description,
                        .Balance = t.Balance + t.Payments
                    }

            ' Links each charge to the "H" detail lines that pay it off. It keeps only those whose
            ' own parent transaction falls within the period.
            Dim q2a = _
                 From
                    t In q2
                 Join
                    tdp In db.TransactionDetails
                    On
                        t.TransactionID Equals tdp.TransactionIDBeingPaidOff
                 Join
                    tdpt In db.Transactions
                    On
                        tdp.TransactionID Equals tdpt.TransactionID
                 Where
                    tdpt.TransactionDate > dtmDateFrom _
                    And tdpt.TransactionDate <= dtmDateTo _
                    And tdp.TransactionDetailType = "H"

            ' Without ShowReversed, payment transactions that reverse another transaction are
            ' dropped.
            If Not ReverseTransactions Then
                q2a = q2a.Where(Function(X) X.tdpt.TransactionIDBeingReversed = String.Empty)
            End If

            ' Payment rows take the payment's own date, not the charge date. A "D" column amount
            ' of 50 stays 50, and any other column gives -50.
            lst.AddRange((
                 From
                    q In q2a
                 Select
                    New clsLinqStatement With
                    {
                        .TransactionID = q.t.TransactionID,
                        .StatementSection = genmStatementReportSection.Payment,
                        .TransactionDate = q.tdpt.TransactionDate,
                        .Reference = q.t.Reference,
                        .Description = q.tdp.Description,
                        .Balance = If(q.tdp.Column = "D", q.tdp.Amount, -q.tdp.Amount)
                    }).ToList
                 )

            ' Rows of the same date and transaction stay together. Within them, the section order
            ' places the charge before its details and payments.
            Dim lst1 = _
                From
                    c In lst
                Order By
                    c.TransactionDate,
                    c.TransactionID,
                    c.Reference Descending,
                    c.StatementSection

            For Each item In lst1.ToList
            Next


            ' The sorted copy replaces the unsorted list before the data context is disposed.
            lst = lst1.ToList

        End Using


        Return lst


    End Function


End Class
