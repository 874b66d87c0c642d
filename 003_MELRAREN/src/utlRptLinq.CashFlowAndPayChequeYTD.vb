' Prepares row lists for a cash-flow report, a five-year cash-flow comparison and the year-to-date
' detail of a payroll cheque. The cash-flow report filters a copy of the caller's list. The
' five-year report reads per-year section balances and current-year projections, and groups
' section rows under subtotal rows. The payroll helpers add lines with no amount for items missing
' from a cheque. They also split CRA-source deductions into a capped first line and an overflow
' second line, keeping the YTD balance object in step with the cheque lines.
Imports Newtonsoft.Json
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient

Partial Friend Class utlRptLinq


#Region "Get Report Data From LINQ"


    Public Shared Function GetReportData_CashFlow(lstCashFlows As List(Of clsGXCashFlow), blnShowZeros As Boolean, blnShowInventory As Boolean) As List(Of clsGXCashFlow)
        ' Works on a copy so the removals below never alter the caller's list.
        Dim lstDetails As New List(Of clsGXCashFlow)(lstCashFlows)

        If blnShowZeros = False Then
            ' Zero-flow rows of class H and P survive this pass; P rows are judged next, once
            ' their subordinate rows may have gone.
            lstDetails.RemoveAll(Function(cf) cf.IsFlowZero And cf.ClassCode <> "H" And cf.ClassCode <> "P")
            ' A P row is removed when it is the only row left with its AccountNumberBase, meaning
            ' every subordinate row was removed as zero.
            lstDetails.RemoveAll(Function(cf) cf.ClassCode = "P" AndAlso CashFlowPrimaryHasNoSubsLeft(cf.AccountNumberBase, lstDetails))
        End If

        If blnShowInventory = False Then
            ' Section X rows go only when inventory is hidden, whatever the zero setting.
            lstDetails.RemoveAll(Function(cf) cf.Section = "X")
        End If

        Return lstDetails
    End Function

    Private Shared Function CashFlowPrimaryHasNoSubsLeft(intAccountNumber As Integer, lst As List(Of clsGXCashFlow)) As Boolean
        ' Counts rows sharing the base account number; with a primary whose subordinate rows were
        ' all removed the count is 1, so this returns True.
        Return (lst.FindAll(Function(cf) cf.AccountNumberBase = intAccountNumber).Count = 1)
    End Function

    Public Shared Function GetReportData_5YearCashFlow(blnIncludeProjection As Boolean, blnShowZeros As Boolean) As List(Of clsLinqCashFlow)

        Dim lstDetails As New List(Of clsLinqCashFlow)
        Dim lstCurrent As New List(Of clsLinqCashFlowTransaction)
        Dim clfBase As New clsLinqCashFlow()
        Dim cy As clsGXFiscalYears = mgrGXFiscalYears.GetCurrentFiscalYear

        ' Index 0 holds the current fiscal year, 1 the previous one, and so on until
        ' GetPreviousFiscalYear returns Nothing; only the first five are read below.
        Dim lstSectionBalances As New List(Of Dictionary(Of String, Decimal))
        Do While cy IsNot Nothing
            lstSectionBalances.Add(mgrGXBalances.GetSectionBalancesCashFlow(cy.FiscalYearID))
            cy = mgrGXFiscalYears.GetPreviousFiscalYear(cy)
        Loop

        Using db As clsDbDataContext = Connection.CreateDataContext

            ' Relies on the enumeration order putting A or L before the rows it totals and J or T
            ' after them. A and L start a fresh subtotal row (J or T), and J and T emit it. K and
            ' U become rows with no values set, and B, V, X and W are left out.
            For Each cs As clsGXCashflowSection In mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.CashflowSection).Values

                Select Case cs.ID
                    Case "A"
                        clfBase = New clsLinqCashFlow("J")
                        Continue For
                    Case "L"
                        clfBase = New clsLinqCashFlow("T")
                        Continue For
                    Case "J"
                        lstDetails.Add(clfBase)
                        Continue For
                    Case "T"
                        lstDetails.Add(clfBase)
                        Continue For
                    Case "K", "U"
                        lstDetails.Add(New clsLinqCashFlow(cs.ID))
                        Continue For
                    Case "B", "V", "X", "W"
                        Continue For
                End Select

                Dim clf As New clsLinqCashFlow(cs.ID)
                ' Years missing from the list or lacking this section get 0, so with only two
                ' fiscal years the columns for indexes 2 to 4 are zero.
                For i As Integer = 0 To 4
                    If lstSectionBalances.IsValidIndex(i) Then
                        If lstSectionBalances(i).ContainsKey(cs.ID) Then
                            clf.SetProperty(clsLinqCashFlow.years(i), lstSectionBalances(i)(cs.ID))
                            ' Every value found is also added into the current subtotal row.
                            clfBase.IncrementProperty(clsLinqCashFlow.years(i), lstSectionBalances(i)(cs.ID))
                        Else
                            clf.SetProperty(clsLinqCashFlow.years(i), 0D)
                        End If
                    Else
                        clf.SetProperty(clsLinqCashFlow.years(i), 0D)
                    End If
                Next

                If blnIncludeProjection = True Then
                    ' The projection sums the Total of each stored CashFlow row for this section
                    ' in the current fiscal year.
                    For Each cfPrj As clsGXCashFlow In (From c As clsGXCashFlow In db.CashFlow
                                                        Where c.Section = cs.ID And c.FiscalYearID = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearID).ToList
                        clf.Projected += cfPrj.Total
                    Next

                    clfBase.Projected += clf.Projected
                End If

                ' Zero rows are kept only on request; subtotal rows and K/U rows never pass
                ' through this check.
                If clf.IsFlowZero Then
                    If blnShowZeros Then
                        lstDetails.Add(clf)
                    End If
                Else
                    lstDetails.Add(clf)
                End If
            Next

        End Using

        Return lstDetails
    End Function

    Private Shared Function GetTransActionAmountFromSection(decAmount As Decimal, strColumn As String, strSection As String) As Decimal
        Select Case strSection
            ' Paired section codes carry their sign already and pass through unchanged.
            Case "DN", "EO", "FP", "GQ"
                Return decAmount
        End Select
        ' Sections that compare below K treat credits as positive, and the rest treat debits as
        ' positive. For example, 100 in column D returns -100 for section C but 100 for section M.
        If strSection < "K" Then
            Return If(strColumn = "C", decAmount, -decAmount)
        Else
            Return If(strColumn = "D", decAmount, -decAmount)
        End If
    End Function

    Private Shared Function GetCashFlowSection(strSection As String, strColumn As String) As String
        Dim strAns As String = Nothing
        ' A paired section code resolves to one letter by column: column C takes the first letter
        ' and any other column the second, so EO with column D gives O.
        Select Case strSection
            Case "DN"
                strAns = If(strColumn = "C", "D", "N")
            Case "EO"
                strAns = If(strColumn = "C", "E", "O")
            Case "FP"
                strAns = If(strColumn = "C", "F", "P")
            Case "GQ"
                strAns = If(strColumn = "C", "G", "Q")
            Case Else
                strAns = strSection
        End Select

        Return strAns
    End Function

    Private Shared Sub PayrollCheque_AppendItemsNotOnChequeForYTD(strEmployeeId As String, dtmChequeDate As Date, lstCheque As List(Of clsLinqPayrollDetail), dicEmpBals As clsGXPayrollYTD)
        ' Adds a line with no amount for each pay type, benefit, deduction and detail type active
        ' for the employee on the cheque date but absent from the cheque.
        For Each pt As clsGXPayTypes In mgrGXPayCheques.GetPayTypesForEmployeeAndDate(strEmployeeId, dtmChequeDate)
            If lstCheque.Exists(Function(linqD) linqD.PayTypeId = pt.PayTypeID) = False Then
                lstCheque.Add(New clsLinqPayrollDetail With {.PayTypeId = pt.PayTypeID, .DetailType = "P", .Description = pt.Description})
            End If
        Next

        For Each bn As clsGXBenefits In mgrGXPayCheques.GetBenefitsForEmployeeAndDate(strEmployeeId, dtmChequeDate)
            If lstCheque.Exists(Function(linqD) linqD.BenefitId = bn.BenefitID) = False Then
                lstCheque.Add(New clsLinqPayrollDetail With {.BenefitId = bn.BenefitID, .DetailType = "B", .Description = bn.Description})
            End If
        Next

        Dim lstDeductions = mgrGXPayCheques.GetDeductionsForEmployeeAndDate(strEmployeeId, dtmChequeDate)
        For Each d As clsGXDeductions In lstDeductions
            If lstCheque.Exists(Function(linqD) linqD.DeductionId = d.DeductionID) = False Then
                ' Collects the deductions whose LinkID points at this one, then looks for a cheque
                ' line that carries one of them as its LinkDeductionId.
                Dim strLinkList As List(Of String) = (From l As clsGXDeductions In lstDeductions Where l.LinkID = d.DeductionID Select l.DeductionID).ToList
                Dim wLinkCheque As clsLinqPayrollDetail = lstCheque.FirstOrDefault(Function(ch) ch.LinkDeductionId IsNot Nothing AndAlso strLinkList.Contains(ch.LinkDeductionId))
                ' A type N deduction, or one with no linked line, gets its own line. Otherwise its
                ' id and the linked line's DeductionId are passed to Merge instead of adding a
                ' line.
                If d.DeductionType = "N" Or wLinkCheque Is Nothing Then
                    lstCheque.Add(New clsLinqPayrollDetail With {.DeductionId = d.DeductionID, .DetailType = "D", .Description = d.Description})
                Else
                    dicEmpBals.Merge(d.DeductionID, wLinkCheque.DeductionId)
                End If
            End If
        Next

        For Each dtl As String In mgrGXPayCheques.GetDetailTypesForEmployeeAndDate(strEmployeeId, dtmChequeDate)
            If lstCheque.Exists(Function(linqD) linqD.DetailType = dtl) = False Then
                Select Case dtl
                    ' Only detail types R, A and V get placeholder lines, described from static
                    ' text.
                    Case "R", "A", "V"
                        lstCheque.Add(New clsLinqPayrollDetail With {.DetailType = dtl, .Description = mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayChequeDetailType, dtl)})
                End Select
            End If
        Next
    End Sub

    Friend Shared Sub PayrollCheque_AppendCPP2QPP2(lstDetails As List(Of clsLinqPayrollDetail), dicEmpBals As clsGXPayrollYTD, lstDeductions As List(Of clsGXDeductions), strCraSource As String, decCppQppMax As Decimal)
        ' Picks the cheque lines whose deduction has the given CRA source type. The list is a
        ' snapshot, so clones inserted into lstDetails are not fed back into the loop.
        Dim arrCraDnIds As String() = (From d In lstDeductions Where d.DeductionType = strCraSource Select d.DeductionID).ToArray
        Dim craDetails As List(Of clsLinqPayrollDetail) = (From d In lstDetails Where arrCraDnIds.Contains(d.DeductionId)).ToList
        Dim strDescr2 As String = String.Concat(mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource, strCraSource), " 2")
        Dim strNewDnid As String
        For Each d In craDetails
            Dim d2 = d.Clone
            ' The second line's id is the original id, a comma, then the description ending in "
            ' 2"; the same key names its YTD entry.
            strNewDnid = String.Format("{0},{1}", d.DeductionId, strDescr2)
            d2.DeductionId = strNewDnid
            d2.Description = strDescr2
            ' IndexOf is rerun on each pass because earlier inserts shift positions, and the clone
            ' goes just after its original.
            lstDetails.Insert(lstDetails.IndexOf(d) + 1, d2)

            Dim clsBals As clsGXPayrollYTDItems = dicEmpBals.Details(d.DeductionId)
            Dim clsBals2 As clsGXPayrollYTDItems = clsBals.Clone
            dicEmpBals.Details.Add(strNewDnid, clsBals2)
            ' The original YTD is capped at the maximum and the clone keeps the excess: YTD 4000
            ' with a 3800 maximum leaves 3800 and 200.
            clsBals.Amount = Math.Min(clsBals.Amount, decCppQppMax)
            clsBals2.Amount -= clsBals.Amount

            ' Moves the excess onto the second line. With 300 on the cheque and 200 excess, the
            ' original keeps 100; if the clone started at 300, it ends at 200. The original never
            ' drops below zero.
            d.Amount = Math.Max(d.Amount - clsBals2.Amount, 0)
            d2.Amount -= d.Amount
        Next
    End Sub

#End Region

End Class
