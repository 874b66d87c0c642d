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

    ''' <summary>The report viewer the dialog's last Generate filled.</summary>
    Private Function PaperViewer(dlg As agxReportForm) As frmReportViewer
        Return GetType(agxReportViewer).GetProperty("mfrmReportAR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
    End Function

    ''' <summary>The items laid out on the viewer's first page.</summary>
    Private Function FirstPageItems(frm As frmReportViewer) As IEnumerable
        Dim objPage = frm.Viewer1.Document.Pages(0)
        Return objPage.GetType().GetField("Items", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objPage)
    End Function

    ''' <summary>The texts of the pages the dialog's last Generate laid out, one a line.</summary>
    Public Function PaperText(dlg As agxReportForm) As String
        Dim frm As frmReportViewer = PaperViewer(dlg)
        Return String.Join(vbLf, frm.Viewer1.Document.Pages.Select(Function(p) p.ToString()))
    End Function

    ''' <summary>The first picture laid out on the first page of the dialog's last Generate.</summary>
    Public Function PaperImage(dlg As agxReportForm) As Bitmap
        Dim frm As frmReportViewer = PaperViewer(dlg)
        Dim lstItems As IEnumerable = FirstPageItems(frm)
        Return lstItems.Cast(Of Object)().Select(Function(i) i.GetType().GetField("Image", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(i)).OfType(Of Bitmap)().First()
    End Function

    ''' <summary>The viewer's Print pressed on the dialog's last Generate, and the print dialog's Print (the default printer).</summary>
    Public Sub PrintPaper(dlg As agxReportForm)
        Dim frm As frmReportViewer = PaperViewer(dlg)
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     For Each frmPrint In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal AndAlso f.AcceptButton IsNot Nothing).ToList()
                                         frmPrint.AcceptButton.PerformClick()
                                     Next
                                 End Sub
            tmr.Start()
            frm.Show()
            frm.btnPrint.PerformClick()
            frm.Close()
        End Using
    End Sub

    ''' <summary>The rows of the grid the dialog's last GenerateGrid filled, one a line, cells tab-separated.</summary>
    Public Function GridText(dlg As agxReportForm) As String
        Dim frm As frmReportGrid2 = GetType(agxReportViewer).GetProperty("mfrmReportGrid", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
        Dim dt As DataTable = frm.flxReportControl.DataSource
        Return String.Join(vbLf, dt.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(vbTab, r.ItemArray)))
    End Function

    ''' <summary>A left click on the text laid out on the first page of the dialog's last Generate.</summary>
    Public Sub ClickPaper(dlg As agxReportForm, strText As String)
        Dim frm As frmReportViewer = PaperViewer(dlg)
        Dim ctlPages As Control = frm.Viewer1.Controls.OfType(Of Panel)().First().Controls(0)
        Dim lstItems As IEnumerable = FirstPageItems(frm)
        Dim objItem = lstItems.Cast(Of Object)().First(Function(i) CStr(i.GetType().GetField("Text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(i)) = strText)
        Dim sngAt = Function(strField As String) CSng(objItem.GetType().GetField(strField, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objItem))
        Dim sngDpi As Single = ctlPages.CreateGraphics().DpiY
        Dim pt As New Point(CInt((0.25F + sngAt("X") + sngAt("W") / 2) * sngDpi), CInt((0.25F + sngAt("Y") + sngAt("H") / 2) * sngDpi))   ' pages start a quarter inch in
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctlPages, {New MouseEventArgs(MouseButtons.Left, 1, pt.X, pt.Y, 0)})
    End Sub

    ''' <summary>A left click on the cell of the field that shows the text, in the grid the dialog's last GenerateGrid filled.</summary>
    Public Sub ClickGrid(dlg As agxReportForm, strField As String, strText As String)
        Dim frm As frmReportGrid2 = GetType(agxReportViewer).GetProperty("mfrmReportGrid", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
        frm.Show()
        Dim ctlGrid As DataGridView = frm.flxReportControl.Controls.OfType(Of DataGridView)().First()
        Dim intCol As Integer = ctlGrid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) TypeOf c.Tag Is DevExpress.XtraGrid.Columns.GridColumn AndAlso CType(c.Tag, DevExpress.XtraGrid.Columns.GridColumn).FieldName = strField).Index
        Dim intRow As Integer = Enumerable.Range(0, ctlGrid.RowCount).First(Function(r) Convert.ToString(ctlGrid(intCol, r).Value) = strText)
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctlGrid, {New DataGridViewCellMouseEventArgs(intCol, intRow, 2, 2, New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))})
        frm.Close()
    End Sub

    ''' <summary>The texts of the report viewer a drill-down showed, which is then closed.</summary>
    Public Function ShownPaperText() As String
        Dim frm = Application.OpenForms.OfType(Of frmReportViewer)().Last()
        Dim str = String.Join(vbLf, frm.Viewer1.Document.Pages.Select(Function(p) p.ToString()))
        frm.Close()
        Return str
    End Function

End Module
