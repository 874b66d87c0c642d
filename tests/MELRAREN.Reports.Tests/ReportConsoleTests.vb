''' <summary>
''' The report console: a report picked from its menu opens its dialog in the console; Generate
''' Grid runs it, and it joins the recent reports.
''' </summary>
Public Class ReportConsoleTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub PickedReportRunsAndJoinsTheRecentReports()
        Using frm As New frmReportConsole
            Assert.True(CType(frm, IAEForm).InitializeForm())
            frm.Show()
            frm.ShowReport(mgrGXStatic.genmReport.ChartofAccounts)
            Assert.Equal("frmChartOfAccountsRptDlg", frm.AEGetReportFormName())
            frm.btnGenerateGrid.PerformClick()
            Assert.Contains(mgrGXStatic.genmReport.ChartofAccounts, prxFinance.GetMostRecentlyUsedReports())
        End Using
    End Sub

    ''' <summary>
    ''' The GST report and the GST audit have the same recent-report caption while the message
    ''' texts are empty; the main menu still lists them.
    ''' </summary>
    <Fact>
    Public Sub RecentReportsWithTheSameCaption_LeaveTheMainMenuRefreshing()
        prxFinance.AddMostRecentlyUsedReport(mgrGXStatic.genmReport.GSTReport)
        prxFinance.AddMostRecentlyUsedReport(mgrGXStatic.genmReport.GSTAuditReport)
        Try
            Using frmMain As New frmMainMenu
                frmMain.MenuEnable()
                Assert.Equal(utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTxRptGSTReport) & "...", frmMain.mnuRpRecentReportsList.Strings(1))
            End Using
        Finally
            ' The recent list is kept in the settings file, which later starts read.
            prxFinance.RemoveSection("MOSTRECENTREPORTS")
        End Try
    End Sub

    ''' <summary>
    ''' The button row ends with Close, as on Windows, so for the bank reconciliation history (Generate and Close only) the button
    ''' before Close generates.
    ''' </summary>
    <Fact>
    Public Sub CloseIsTheLastButtonOfTheRow()
        mgrGXPreferences.Settings.ShowBankRec = True
        Using frm As New frmReportConsole
            Assert.True(CType(frm, IAEForm).InitializeForm())
            frm.Show()
            frm.ShowReport(mgrGXStatic.genmReport.BankRecHistory)
            Assert.True(frm.btnGenerate.Right <= frm.btnClose.Left)
        End Using
    End Sub

End Class
