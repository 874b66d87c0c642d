Imports System.Reflection

''' <summary>
''' Entries recorded as the General Journal records them, and the report a dialog's Generate
''' left in its viewer.
''' </summary>
Friend Module Books

    ''' <summary>The id of the account with the number (the starter chart's numbers).</summary>
    Public Function Acct(strNumber As String) As String
        Return prvGXAccounts.GetArrayListAll().Cast(Of clsGXAccounts)().First(Function(a) a.AccountNumber = strNumber).AccountID
    End Function

    ''' <summary>A two-line general journal entry: debit one account, credit the other.</summary>
    Public Sub Journal(dtmDate As Date, strDebit As String, strCredit As String, decAmount As Decimal, Optional strDescription As String = "Entry")
        Dim objT = mgrGXTransactions.GetGeneralJournalHeader(dtmDate, "R1", strDescription, "", False)
        Dim lst = mgrGXTransactions.GetGeneralJournalDetails(1, Acct(strDebit), strDescription, 0, decAmount, 0)
        lst.AddRange(mgrGXTransactions.GetGeneralJournalDetails(2, Acct(strCredit), strDescription, 0, 0, decAmount))
        Assert.True(mgrGXTransactions.InsertTransaction(objT, lst), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
    End Sub

    ''' <summary>The texts of the pages the dialog's last Generate laid out, one a line.</summary>
    Public Function PaperText(dlg As agxReportForm) As String
        Dim frm As frmReportViewer = GetType(agxReportViewer).GetProperty("mfrmReportAR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
        Dim str = String.Join(vbLf, frm.Viewer1.Document.Pages.Select(Function(p) p.ToString()))
        Return str
    End Function

    ''' <summary>The rows of the grid the dialog's last GenerateGrid filled, one a line, cells tab-separated.</summary>
    Public Function GridText(dlg As agxReportForm) As String
        Dim frm As frmReportGrid2 = GetType(agxReportViewer).GetProperty("mfrmReportGrid", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
        Dim dt As DataTable = frm.flxReportControl.DataSource
        Return String.Join(vbLf, dt.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(vbTab, r.ItemArray)))
    End Function

End Module
