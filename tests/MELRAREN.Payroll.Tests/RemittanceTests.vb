''' <summary>
''' Remitting payroll deductions and the remittance report: a month's unremitted period
''' adds up its cheques' deductions and the employer's CPP (1x) and EI (1.4x) shares, as the
''' remittance screen (frmPayrollRemit) generates, reports and records it.
''' </summary>
Public Class RemittanceTests

    <Fact>
    Public Sub MonthsRemittanceAddsDeductionsAndEmployerSharesAndIsRecorded()
        ' Runs the remittance screen's steps in order: monthly frequency, two March cheques and
        ' one April cheque, March's unremitted period, the report and its total, then the recorded
        ' payable, after which March is gone and April remains.
        Using objFile As New PayrollFile(2000D)
            Dim objSettings As clsGXPayrollSettings = mgrGXPayrollSettings.Settings().Clone()
            ' Saved through UpdatePayrollSettings on a clone of the settings, so the periods
            ' LoadUnremittedCombo builds below are whole months; PayrollFile.Why gives the failure
            ' message if the save is refused.
            objSettings.RemittanceFrequency = mgrGXStatic.genmRemittanceCRA.Monthly
            Assert.True(mgrGXPayrollSettings.UpdatePayrollSettings(objSettings, -1), PayrollFile.Why())
            Dim lstMarch As New List(Of Dictionary(Of String, Decimal)) From {objFile.PayCheque(New Date(2025, 3, 14)), objFile.PayCheque(New Date(2025, 3, 28))}
            ' Its result is not kept: the April cheque lies outside the March period, so it must
            ' stay out of decExpected, and it leaves an April period unremitted for the check
            ' after recording.
            objFile.PayCheque(New Date(2025, 4, 11))
            ' Each March cheque adds CPP twice (the employer matches it 1x), EI plus the
            ' employer's 1.4x share rounded as PayChequeTests.Round does, and the F and P amounts;
            ' e.g. an EI of 32.80 (2,000.00 x 1.64 %) adds a share of 45.92.
            Dim decExpected As Decimal = lstMarch.Sum(Function(x) 2 * x("C") + x("E") + PayChequeTests.Round(1.4D * x("E")) + x("F") + x("P"))

            Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(New Date(2025, 3, 31))
            ' Kept as a lambda so each call reloads the unremitted periods; the checks after
            ' recording need the list as it stands then, not this first one.
            Dim fnPeriods = Function() mgrGXPayrollRemit.LoadUnremittedCombo(mgrGXStatic.genmPayrollRemittanceType.CRA, objFY).Cast(Of clsGXRemitPeriod).ToList()
            ' Single with the stop-date filter both picks March and fails if that period were
            ' listed twice.
            Dim objPeriod As clsGXRemitPeriod = fnPeriods().Single(Function(x) x.StopDate = New Date(2025, 3, 31))
            ' A start on the 1st confirms the period is a calendar month.
            Assert.Equal(New Date(2025, 3, 1), objPeriod.StartDate)

            ' GenerateRemit and GenerateRemitCRA of the remittance screen.
            Dim objRemit As New clsGXPayrollRemittances With {.RemittanceType = mgrGXStatic.genmPayrollRemittanceType.CRA, .StartDate = objPeriod.StartDate, .StopDate = objPeriod.StopDate,
                .PayrollRemittanceNumber = mgrGXPayrollRemit.GetNextRemitNumber(mgrGXStatic.genmPayrollRemittanceType.CRA, objPeriod.StopDate)}
            Dim objReport As New frmRemittanceRptDlg
            ' GenerateReport fills both the result and the dialog's CRA document, so
            ' GetCRADocument is read only after it.
            Dim objResult As clsRemittanceResult = objReport.GenerateReport(objRemit)
            Assert.True(objResult.Success, PayrollFile.Why())
            Assert.Equal(decExpected, objResult.TotalPayment)
            ' Two cheques, not three: the April cheque is left out of the March period.
            Assert.Equal(2, objResult.PayCheques.Count)
            Assert.Contains(decExpected.ToString("N2"), String.Join(vbLf, objReport.GetCRADocument.Pages.Cast(Of Object).Select(Function(p) p.ToString())))

            ' Recording it (RecordRemit): a payable to the remittance contact of the total.
            Dim objContact As clsGXContacts = prvGXContacts.GetByKey(mgrGXPayrollSettings.Settings().CRARemittanceContactID)
            ' ProcessPayrollRemittance only builds the payable's header and details inside
            ' objProcess; InsertPayrollRemittanceTransaction then saves them with the remittance
            ' and its cheques, so the process step must come first.
            Dim objProcess As New mgrGXTransactionsProcess
            Assert.True(objProcess.ProcessPayrollRemittance(objRemit, objResult.PayCheques, objResult.PayChequeDetails, objContact, objResult.TotalPayment, ""), PayrollFile.Why())
            Assert.Equal(decExpected, objProcess.GetHeader.Amount)
            Assert.True(mgrGXTransactions.InsertPayrollRemittanceTransaction(objProcess.GetHeader, objProcess.GetDetails, objRemit, objResult.PayCheques, objResult.PayChequeDetails), PayrollFile.Why())
            ' Once the insert succeeds, March no longer counts as unremitted while April still
            ' does.
            Assert.DoesNotContain(fnPeriods(), Function(x) x.StopDate = New Date(2025, 3, 31))
            Assert.Contains(fnPeriods(), Function(x) x.StopDate = New Date(2025, 4, 30))

            ' Nothing left to remit in March.
            glbError.ClearError()
            ' The same remittance run again finds no unremitted cheques, so the report fails with
            ' ErRptNothingtodo; clearing the error before and after keeps other codes from leaking
            ' into or out of this check.
            Assert.False(New frmRemittanceRptDlg().GenerateReport(objRemit).Success)
            Assert.Equal(CInt(utlMsgBase.Reports.ErRptNothingtodo), glbError.ErrorCode)
            glbError.ClearError()
        End Using
    End Sub

    ''' <summary>The remittance summary counts each employee paid in the period once (FetchData gathers them before the header prints).</summary>
    <Fact>
    Public Sub RemittanceSummaryCountsTheEmployeesPaid()
        Using objFile As New PayrollFile(2000D)
            objFile.PayCheque(New Date(2025, 3, 14))
            objFile.PayCheque(New Date(2025, 3, 28))
            ' A second employee paid on the same date gives three cheques worth 6,000.00 by two
            ' employees, so a per-cheque count would show 3 rather than 2.
            objFile.PayCheque(New Date(2025, 3, 28), objFile.AddEmployee("2", "Lee", "130692544"))
            Dim objPeriod As clsGXRemitPeriod = mgrGXPayrollRemit.LoadUnremittedCombo(mgrGXStatic.genmPayrollRemittanceType.CRA, mgrGXFiscalYears.GetFiscalYearByAsAtDate(New Date(2025, 3, 31))).Cast(Of clsGXRemitPeriod).First()
            ' The dialog's summary (GenerateRegularReport with summary on): the header's gross pay, then the employees.
            Dim objReport As New frmRemittanceRptDlg
            ' GenerateRegularReport is not public, so it is reached by reflection; the second
            ' argument True turns the summary on.
            Dim objResult As clsRemittanceResult = GetType(frmRemittanceRptDlg).GetMethod("GenerateRegularReport", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(objReport, {New clsGXPayrollRemittances With {.RemittanceType = mgrGXStatic.genmPayrollRemittanceType.CRA, .StartDate = objPeriod.StartDate, .StopDate = objPeriod.StopDate}, True})
            Assert.True(objResult.Success, PayrollFile.Why())
            ' The header's gross pay and the employee count each sit on their own page line, so
            ' the expected text joins them with line feeds.
            Assert.Contains((3 * 2000D).ToString("N2") & vbLf & "2" & vbLf, String.Join(vbLf, objReport.GetCRADocument.Pages.Cast(Of Object).Select(Function(p) p.ToString())))
        End Using
    End Sub

    ''' <summary>
    ''' A detailed remittance whose cheques run onto a second page counts the employee paid there
    ''' too: 40 cheques of one employee, then one of another, give 2 employees in the header.
    ''' </summary>
    <Fact>
    Public Sub RemittanceDetailCountsTheEmployeesOfEveryPage()
        Using objFile As New PayrollFile(2000D)
            ' The rows are built in memory with no cheques saved: 40 of 100.00 for A, then one for
            ' B, 4,100.00 gross in all.
            Dim lst = Enumerable.Range(1, 41).Select(Function(i) New clsGXPayChequeWithRemittance(New clsGXPayCheques With {.EmployeeID = If(i <= 40, "A", "B"), .ChequeDate = New Date(2025, 3, 1), .ChequeNumber = CStr(i)}) With {.EmployeeName = If(i <= 40, "Adams", "Baker"), .GrossPay = 100D}).ToList()
            Dim rptRegular As New rptRemittance With {.ShowDetail = True, .DataSource = lst}
            rptRegular.Run()
            ' Only page 0 is read, so the header there must already count B, whose cheque prints
            ' on a later page.
            Assert.Contains("4,100.00" & vbLf & "2" & vbLf, rptRegular.Document.Pages(0).ToString())   ' gross pay, employees
            Dim rptQuebec As New rptQuebecRemittance With {.ShowDetail = True, .DataSource = lst}
            rptQuebec.Run()
            ' The Quebec layout prints the count right after its Payment label.
            Assert.Contains("Payment" & vbLf & "2" & vbLf, rptQuebec.Document.Pages(0).ToString())
        End Using
    End Sub

    ''' <summary>
    ''' The WCB remittance prices each unremitted cheque's wages at the employee's WCB rate, and
    ''' recording it remits the period.
    ''' </summary>
    <Fact>
    Public Sub WcbRemittancePricesTheWagesAtTheEmployeesRate()
        Using objFile As New PayrollFile(2000D)
            ' The rate is saved on a clone before any cheque is paid, so both cheques carry a WCB
            ' amount of 2,000.00 x 0.0125 = 25.00.
            Dim objEmployee As clsGXEmployees = mgrGXEmployees.GetByKey(objFile.EmployeeID).Clone()
            objEmployee.WCBRate = 0.0125D
            Assert.True(mgrGXEmployees.UpdateEmployee(objEmployee), PayrollFile.Why())
            objFile.PayCheque(New Date(2025, 3, 14))
            objFile.PayCheque(New Date(2025, 3, 28))

            Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(New Date(2025, 3, 31))
            ' Single also proves both cheques fall in one WCB period; a PayrollFile made without a
            ' province gives AB here.
            Dim objPeriod As clsGXRemitPeriodWCB = mgrGXPayrollRemit.LoadUnremittedWCBCombo(objFY).Cast(Of clsGXRemitPeriodWCB).Single()
            Assert.Equal("AB", objPeriod.Province)

            ' GenerateRemitWCB and RecordRemit of the remittance screen.
            Dim dicYTD As Dictionary(Of String, Decimal) = Nothing
            ' dicYTD starts as Nothing and the call fills it with each employee's year-to-date
            ' WCB, here 2 x 25.00 = 50.00.
            Dim lstCheques As ICollection(Of clsGXPayCheques) = mgrGXPayrollRemit.GetPayChequesWCBAndYTD(objPeriod.Province, objPeriod.StartDate, objPeriod.StopDate, dicYTD)
            Assert.Equal(2, lstCheques.Count)
            Assert.Equal(2 * 25D, lstCheques.Sum(Function(x) x.WCBAmount))                ' 2,000.00 x 1.25 % a cheque
            Assert.Equal(50D, dicYTD(objFile.EmployeeID))

            Dim objRemit As New clsGXPayrollRemittances With {.RemittanceType = mgrGXStatic.genmPayrollRemittanceType.WCB, .StartDate = objPeriod.StartDate, .StopDate = objPeriod.StopDate,
                .PayrollRemittanceNumber = mgrGXPayrollRemit.GetNextRemitNumber(mgrGXStatic.genmPayrollRemittanceType.WCB, objPeriod.StopDate)}
            Dim objProcess As New mgrGXTransactionsProcess
            ' The 50.00 passed in is the total the two cheques gave above, and the header's amount
            ' takes it.
            Assert.True(objProcess.ProcessPayrollRemittanceWCB(objRemit, lstCheques, prvGXContacts.GetByKey(mgrGXPayrollSettings.Settings().WCBRemittanceContactID), 50D, ""), PayrollFile.Why())
            Assert.Equal(50D, objProcess.GetHeader.Amount)
            Assert.True(mgrGXTransactions.InsertPayrollRemittanceWCBTransaction(objProcess.GetHeader, objProcess.GetDetails, objRemit, lstCheques), PayrollFile.Why())
            ' After the insert no WCB period is left unremitted.
            Assert.Empty(mgrGXPayrollRemit.LoadUnremittedWCBCombo(objFY))
        End Using
    End Sub

    ''' <summary>
    ''' Revenu Quebec's remittance adds up the QPP, QPIP and Quebec tax with the employer's shares,
    ''' and the health services fund on the wages at the rate the screen shows.
    ''' </summary>
    <Fact>
    Public Sub QuebecRemittanceAddsTheHealthServicesFund()
        Using objFile As New PayrollFile(2000D, "QC")
            Dim lstCheques As New List(Of Dictionary(Of String, Decimal)) From {objFile.PayCheque(New Date(2025, 3, 14)), objFile.PayCheque(New Date(2025, 3, 28))}
            ' One employer share rate per deduction type; deductions described as Non Arm are left
            ' out, and First keeps a single rate where several deductions share a type.
            Dim dicShare As Dictionary(Of String, Decimal) = mgrGXDeductions.GetListAll().Where(Function(x) Not x.Description.Contains("Non Arm")).
                GroupBy(Function(x) x.DeductionType).ToDictionary(Function(g) g.Key, Function(g) g.First().EmployerShareRate)
            ' Per cheque: QPP (D), G and Quebec tax (Q), each with its rounded employer share,
            ' plus the fund at 2,000.00 x 1.65 % = 33.00; two cheques give 66.00 of fund.
            Dim decExpected As Decimal = lstCheques.Sum(Function(x) {"D", "G", "Q"}.Sum(Function(t) x(t) + PayChequeTests.Round(dicShare(t) * x(t))) + PayChequeTests.Round(2000D * 0.0165D))

            Dim objPeriod As clsGXRemitPeriod = mgrGXPayrollRemit.LoadUnremittedCombo(mgrGXStatic.genmPayrollRemittanceType.Quebec, mgrGXFiscalYears.GetFiscalYearByAsAtDate(New Date(2025, 3, 31))).
                Cast(Of clsGXRemitPeriod).Single(Function(x) x.StopDate = New Date(2025, 3, 31))
            ' HSFRate carries the rate the screen shows; the report prices the fund with it.
            Dim objRemit As New clsGXPayrollRemittances With {.RemittanceType = mgrGXStatic.genmPayrollRemittanceType.Quebec, .StartDate = objPeriod.StartDate, .StopDate = objPeriod.StopDate, .HSFRate = 0.0165D,
                .PayrollRemittanceNumber = mgrGXPayrollRemit.GetNextRemitNumber(mgrGXStatic.genmPayrollRemittanceType.Quebec, objPeriod.StopDate)}
            Dim objResult As clsRemittanceResult = New frmRemittanceRptDlg().GenerateReport(objRemit)
            Assert.True(objResult.Success, PayrollFile.Why())
            Assert.Equal(decExpected, objResult.TotalPayment)

            ' Recorded (RecordRemit), the saved remittance's report shows the fund the cheques keep.
            Dim objProcess As New mgrGXTransactionsProcess
            ' The Quebec payable is made out to the CRA remittance contact of the payroll
            ' settings.
            Assert.True(objProcess.ProcessPayrollRemittance(objRemit, objResult.PayCheques, objResult.PayChequeDetails, prvGXContacts.GetByKey(mgrGXPayrollSettings.Settings().CRARemittanceContactID), objResult.TotalPayment, ""), PayrollFile.Why())
            Assert.True(mgrGXTransactions.InsertPayrollRemittanceTransaction(objProcess.GetHeader, objProcess.GetDetails, objRemit, objResult.PayCheques, objResult.PayChequeDetails), PayrollFile.Why())
            Dim objReport As New frmRemittanceRptDlg
            ' Reloaded with GetLastByTypeBeforeDate, so the report is built from the saved
            ' remittance rather than from objRemit.
            Assert.True(objReport.GenerateReport(prvGXPayrollRemittances.GetLastByTypeBeforeDate(mgrGXStatic.genmPayrollRemittanceType.Quebec, objPeriod.StopDate)).Success, PayrollFile.Why())
            Dim strPaper As String = String.Join(vbLf, objReport.GetCRADocument.Pages.Cast(Of Object).Select(Function(p) p.ToString()))
            Assert.Contains(vbLf & "1.650" & vbLf & "66.00" & vbLf, strPaper)             ' the fund: 2 x 2,000.00 at 1.65 %
            Assert.Contains(vbLf & decExpected.ToString("N2") & vbLf, strPaper)           ' and the payment with it
        End Using
    End Sub

End Class
