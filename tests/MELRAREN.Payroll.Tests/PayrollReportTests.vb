Imports System.Reflection

''' <summary>
''' The payroll reports (employee listing, earnings and deductions, employee year-to-date, payroll setup details): each report
''' dialog's Generate over two bi-weekly cheques of 2,000.00, read from the pages it laid out.
''' </summary>
Public Class PayrollReportTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance and so a fresh data file, holding one Alberta employee paid
    ''' 2,000.00 a cheque.
    ''' </summary>
    Private ReadOnly mobjFile As New PayrollFile(2000D)
    ''' <summary>
    ''' The deduction totals of each cheque, keyed by deduction type ("C" CPP, "E" EI, "F" federal
    ''' tax, "P" provincial tax), which the tests sum to get the figures the reports must print.
    ''' </summary>
    Private ReadOnly mlstCheques As New List(Of Dictionary(Of String, Decimal))

    Public Sub New()
        ' The two cheques fall in the same year and inside the earnings range below, so every
        ' report adds both: gross 2 × 2,000.00 = 4,000.00.
        mlstCheques.Add(mobjFile.PayCheque(New Date(2025, 3, 14)))
        mlstCheques.Add(mobjFile.PayCheque(New Date(2025, 3, 28)))
    End Sub

    ''' <summary>
    ''' Disposing the PayrollFile disposes its data file.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    ''' <summary>The texts of the pages the dialog's last Generate laid out, one a line.</summary>
    Private Shared Function PaperText(dlg As agxReportForm) As String
        ' The laid-out pages live on the viewer's private report form, reached by reflection; this
        ' reads whatever the dialog's most recent Generate produced.
        Dim frm As frmReportViewer = GetType(agxReportViewer).GetProperty("mfrmReportAR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
        ' Pages are joined with a line feed, the same character Figures and the setup test split
        ' on.
        Return String.Join(vbLf, frm.Viewer1.Document.Pages.Select(Function(p) p.ToString()))
    End Function

    ''' <summary>The figures among the texts.</summary>
    Private Shared Function Figures(str As String) As List(Of Decimal)
        Dim decValue As Decimal
        ' decValue is only TryParse's out target; lines that parse are parsed again with the
        ' current culture, so under English "4,000.00" gives 4000 and a label with a number inside
        ' it is not a figure.
        Return str.Split(ChrW(10)).Where(Function(x) Decimal.TryParse(x, decValue)).Select(Function(x) Decimal.Parse(x)).ToList()
    End Function

    <Fact>
    Public Sub EmployeeListingShowsTheSelectedEmployee()
        Dim dlg As New frmEmployeeListingRptDlg
        Assert.True(dlg.InitializeForm())
        glbError.ClearError()
        ' Generate refuses when no employee is checked and leaves ErPrEmpsel as the global error.
        Assert.False(dlg.Generate())                    ' nobody selected
        Assert.Equal(CInt(utlMsgBase.Payroll.ErPrEmpsel), glbError.ErrorCode)
        dlg.flxMain.agxSetCellCheck(dlg.flxMain.agxFirstRow, 1, C1.Win.C1FlexGrid.CheckEnum.Checked)      ' the employee's Selected box
        Assert.True(dlg.Generate(), PayrollFile.Why())
        Dim str As String = PaperText(dlg)
        Assert.Contains("Field", str)
        Assert.Contains("1 Farm Road", str)
        ' The error state is shared across tests, so it is cleared before the next one runs.
        glbError.ClearError()
    End Sub

    <Fact>
    Public Sub EmployeeListingDetailCarriesTheDateTerminated()
        Dim objEmployee As clsGXEmployees = mgrGXEmployees.GetByKey(mobjFile.EmployeeID)
        ' The employee is marked terminated ("T") with a date, and the listing's detail query must
        ' return that date.
        objEmployee.Status = "T"
        objEmployee.DateTerminated = New Date(2025, 12, 31)
        Assert.True(mgrGXEmployees.UpdateEmployee(objEmployee), PayrollFile.Why())
        ' The type argument Date? lets the assertion compare a plain date with the nullable
        ' DateTerminated.
        Assert.Equal(Of Date?)(New Date(2025, 12, 31), utlRptLinq.GetReportData_EmployeeListingDetail(New List(Of String) From {mobjFile.EmployeeID}).First().DateTerminated)
    End Sub

    <Fact>
    Public Sub EarningsAndDeductionsAddUpTheCheques()
        Dim dlg As New frmEarningsDeductionsRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.agxDateRange.agxDateFrom = New Date(2025, 1, 1)
        dlg.agxDateRange.agxDateTo = New Date(2025, 12, 31)
        Assert.True(dlg.Generate(), PayrollFile.Why())
        ' The totals row: gross, EI, CPP, income tax (federal and provincial).
        Dim fnTotal = Function(strType As String) mlstCheques.Sum(Function(x) x(strType))
        Dim lstFigures As List(Of Decimal) = Figures(PaperText(dlg))
        ' The totals row is read by position as the last eight figures on the pages; the zeros are
        ' deduction columns this employee has none of.
        Assert.Equal({4000D, 0D, 0D, 0D, fnTotal("E"), 0D, fnTotal("C"), fnTotal("F") + fnTotal("P")}, lstFigures.Skip(lstFigures.Count - 8))
    End Sub

    <Fact>
    Public Sub YearToDateAddsUpTheYearsCheques()
        Dim dlg As New frmEmployeeYearToDateRptDlg
        Assert.True(dlg.InitializeForm())
        ' Both cheques fall in 2025, so the year-to-date figures are the sums of the two.
        dlg.cboYear.AEValue = 2025
        Assert.True(dlg.Generate(), PayrollFile.Why())
        Dim fnTotal = Function(strType As String) mlstCheques.Sum(Function(x) x(strType))
        Dim lstFigures As List(Of Decimal) = Figures(PaperText(dlg))
        Assert.Equal({4000D, fnTotal("C"), 0D, fnTotal("E"), fnTotal("F"), fnTotal("P"), 4000D, fnTotal("C") + fnTotal("E") + fnTotal("F") + fnTotal("P")},
                     lstFigures.Skip(3).Take(8))
        ' lstFigures(10) is the last figure of the window above, the total deductions, so the last
        ' figure must be 4,000.00 less them.
        Assert.Equal(4000D - lstFigures(10), lstFigures.Last())                  ' net income
    End Sub

    <Fact>
    Public Sub SetupDetailsListEachPayTypeAndDeductionWithItsAccount()
        Dim dlg As New frmPayrollSetupRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.Generate(), PayrollFile.Why())
        Dim lstLines As List(Of String) = PaperText(dlg).Split(ChrW(10)).ToList()
        For Each objPayType As clsGXPayTypes In prvGXPayTypes.GetListAll()
            ' IndexOf matches whole lines only; the line right after each pay type's name must be
            ' its expense account number, formatted as the program formats it.
            Dim intLine As Integer = lstLines.IndexOf(objPayType.Description)
            Assert.True(intLine >= 0, objPayType.Description)
            Assert.Equal(mgrGXAccounts.GetFormattedAccountNumber(prvGXAccounts.GetByKey(objPayType.ExpenseAccountID).AccountNumber), lstLines(intLine + 1))
        Next
        ' Deductions are only checked to appear somewhere on the pages, not for their accounts.
        Assert.All(mgrGXDeductions.GetListAll(), Sub(x) Assert.Contains(x.Description, lstLines))
    End Sub

End Class
