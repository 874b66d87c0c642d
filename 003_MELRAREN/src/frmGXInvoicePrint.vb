' Lists invoice transactions for a chosen date range in a grid, lets the user tick rows, and
' previews or prints the ticked invoices on the invoice printer set in preferences. MapToGrid
' fills the grid from mgrGXTransactions.GetInvoices, and UpdateSelectedQueued rebuilds the
' ticked-ID list and the status count that gate the Print and Preview buttons.
' PrintSelectedInvoices reads the ticks again from the grid and joins each invoice's pages into
' one viewer document. After a direct print or a confirmed preview, MarkAsPrinted flags and saves
' each ticked transaction. ReloadGrid runs on date, filter or preference changes and on the
' observer's transaction-recorded message, whose handler is added at initialisation and removed on
' closing.
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraEditors.SimpleButton
Imports GrapeCity.ActiveReports.Document


Partial Friend Class frmGXInvoicePrint
    Inherits frmBase
    Implements IAEForm


#Region "Declarations"
    ''' <summary>
    ''' Each value is a grid column index in the same order that FormatGrid adds the columns, so
    ''' adding or moving a column means changing both together; objInvoice holds the transaction
    ''' object itself.
    ''' </summary>
    Enum meCols
        iAuditNumber
        iTranId
        iSelected
        iDate
        iNumber
        iPayeeInfo
        iAmountVal
        iPrinted
        iNumCopies
        objInvoice
    End Enum

    ''' <summary>
    ''' Set back to True on every MapToGrid so the select-all button starts over after each reload.
    ''' </summary>
    Private mbNextClickIsSelectAll As Boolean = True
    ''' <summary>
    ''' -1 means the user has not sorted yet, and MapToGrid then sorts descending on column 0, the
    ''' audit number; AfterSort updates it so a reload keeps the user's order.
    ''' </summary>
    Private miLastSort As Integer = -1
    Private miLastSortDirection As SortFlags = SortFlags.Ascending
    ''' <summary>
    ''' Transaction IDs, as strings, of the ticked rows, rebuilt by UpdateSelectedQueued; Print and
    ''' Preview only test its count, and the rows actually printed are read from the grid.
    ''' </summary>
    Private marlSelected As New ArrayList

    ''' <summary>
    ''' Printer name and template below are set only by PrintInvoiceTest and read only by
    ''' InvoicePrint.
    ''' </summary>
    Private msPrinterName As String
    Private mintInvoiceTemplate As mgrGXStatic.genmInvoiceTemplate
#End Region

#Region "Base Class Method Overrides"
    Public Function InitializeForm() As Boolean _
        Implements IAEForm.InitializeForm

        Try
            Me.AESetupBase(Me)

            ' Setup the Date Range Control
            ctlDateRange.AESetup()
            ' The grid opens on the current month; the date range must be set before MapToGrid,
            ' which reads agxDateFrom and agxDateTo.
            ctlDateRange.agxTrySet(agxDateRangeWide.menmDateRanges.CurrentMonth)

            ' Display the results
            FormatGrid()
            ' FormatGrid has to run before MapToGrid because the rows are filled by the column
            ' indexes in meCols.
            MapToGrid()

            ' Setup AE Objects
            ' RegisterObservers
            Register()

            ' Resize behavior
            Me.AESetupResize()

        Catch excError As Exception
            ' The error is stored in glbError and False is returned so the caller can show it.
            glbError.SetError(excError, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    Private Sub Form_Shown(sender As Object, e As EventArgs) _
        Handles MyBase.Shown

        ' Turn on key highlighting after a delay and only if not already highlighting
        Me.flxMain.agxTurnOnHighlighting(Me.btnSelectAll, meCols.iSelected)

    End Sub

    Private mbInitialUpdate As Boolean
    Private Sub Form_Activated(sender As Object, e As EventArgs) _
        Handles MyBase.Activated

        ' Activated fires each time the form regains focus; the flag limits the status-count
        ' refresh to the first activation.
        If Not mbInitialUpdate Then

            mbInitialUpdate = True

            UpdateSelectedQueued()

        End If

    End Sub

#End Region
    Private Sub FormatGrid()
#Disable Warning BC42016 ' Conversion from 'SelectionModeEnum' to 'AllowSortingEnum' is implicit
        With flxMain
#Enable Warning BC42016 ' Conversion from 'SelectionModeEnum' to 'AllowSortingEnum' is implicit
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = True

            ' Hidden Audit Number Column
            .agxAddCol(agxFlexGrid.meStyle.iInteger, String.Empty, 0, False)

            ' Hidden Transaction ID
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)

            ' Selected Column
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, String.Empty, 20, True)

            ' Date Collumn
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(utlMsgBase.Revenue.InvPrtColumnHeaderDate, "", "", ""), 80, True)

            ' Number Column
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.Revenue.InvPrtColumnHeaderNumber, "", "", ""), 80, True)

            ' Payee Info
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.Revenue.InvPrtColumnHeaderDescription, "", "", ""), 230, True)

            ' Amount
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(utlMsgBase.Revenue.InvPrtColumnHeaderAmount, "", "", ""), 95, True)

            ' Printed
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, utlMsg.GetString(utlMsgBase.Revenue.InvPrtColumnHeaderPrinted, "", "", ""), 65, True)

            ' Number of Copies
            .agxAddCol(agxFlexGrid.meStyle.iNumberofCopies, utlMsg.GetString(utlMsgBase.frmStatementQueue.lblNumCopies, "", "", ""), 100, True, 3)

            ' Hidden Transaction Object
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)


            ' Autoresize the row
            .AutoSizeRow(0)

        End With

    End Sub

    Private Sub UpdateSelectedQueued()

        ' Rebuilt from scratch each time; the loop starts at row 1 to skip the fixed header row.
        marlSelected.Clear()

        'Display
        For iRow As Integer = 1 To Me.flxMain.Rows.Count - 1
            If Me.flxMain.GetCellCheck(iRow, meCols.iSelected) = CheckEnum.Checked Then
                marlSelected.Add(CStr(Me.flxMain.Item(iRow, meCols.iTranId)))
            End If

        Next iRow
        ' With 3 ticked rows out of 10 data rows, the message gets "3" and "10", since Rows.Count
        ' includes the header row.
        Me.lblStatus.Text = (utlMsg.GetString(utlMsgBase.Queues.InvoicesSelected, marlSelected.Count.ToString, CStr(Me.flxMain.Rows.Count - 1), ""))
    End Sub

    Private Sub MapToGrid()

        Dim objTrans As clsGXTransactions
        Dim iRow As Integer
        Dim iNumCopies As Integer

        ' Every row starts with the copy count from preferences; the user may change it per row in
        ' the copies column before printing.
        iNumCopies = mgrGXPreferences.Settings.InvoiceCopiesToPrint

        'Reset to check all when button is clicked
        mbNextClickIsSelectAll = True

        With flxMain
            .BeginUpdate()
            .agxClearRows()

            ' Add rows to grid
            For Each objTrans In mgrGXTransactions.GetInvoices(ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo, chkIncludePrinted.AEValue)

                iRow = .agxAddRow()

                Me.flxMain.Item(iRow, meCols.iAuditNumber) = objTrans.AuditNumber
                Me.flxMain.Item(iRow, meCols.iTranId) = objTrans.TransactionID
                Me.flxMain.Item(iRow, meCols.iDate) = objTrans.TransactionDate
                Me.flxMain.Item(iRow, meCols.iNumber) = objTrans.Reference
                ' InStr is 1-based and Substring is 0-based, so for "Smith" + CrLf + "Main St"
                ' InStr returns 6 and Substring(0, 5) gives "Smith"; only the first line of the
                ' name and address is shown.
                If InStr(objTrans.NameAndAddress, vbCrLf) > 0 Then
                    Me.flxMain.Item(iRow, meCols.iPayeeInfo) = objTrans.NameAndAddress.Substring(0, InStr(objTrans.NameAndAddress, vbCrLf) - 1)
                Else
                    Me.flxMain.Item(iRow, meCols.iPayeeInfo) = objTrans.NameAndAddress
                End If
                Me.flxMain.Item(iRow, meCols.iAmountVal) = objTrans.Amount
                If objTrans.HasBeenPrinted Then
                    Me.flxMain.Item(iRow, meCols.iPrinted) = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
                Else
                    Me.flxMain.Item(iRow, meCols.iPrinted) = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
                End If
                Me.flxMain.Item(iRow, meCols.iNumCopies) = iNumCopies
                Me.flxMain.Item(iRow, meCols.objInvoice) = objTrans

                ' Every reload clears all ticks, so a selection does not survive a change of
                ' dates, filter or preferences.
                Me.flxMain.agxSetCellCheck(iRow, meCols.iSelected, CheckEnum.Unchecked)
                iRow = iRow + 1

            Next objTrans

            'Display
            If miLastSort <> -1 Then
                ' Reapplies the last user sort so a reload does not reset the order.
                .Sort(miLastSortDirection, miLastSort)
            Else
                .Sort(SortFlags.Descending, 0)
            End If

            .EndUpdate()
        End With

    End Sub

    Private Sub agxFlexMain_AfterSort(sender As Object, e As SortColEventArgs) Handles flxMain.AfterSort

        miLastSort = e.Col
        miLastSortDirection = e.Order

    End Sub

    Private Sub OpenPreferences()

        ' The Using block disposes the preferences dialog when it closes or when initialisation
        ' fails.
        Using frmPrefs As New frmGXPreferences

        frmPrefs.AEDialog = True

        If Not frmPrefs.InitializeForm Then
            glbError.ShowError()
            Exit Sub
        End If

        ' Set the focus on the Invoice tab
        frmPrefs.FocusTab = frmPrefs.tabInvoices

        ' Open the form
        frmPrefs.ShowDialog()

        End Using

    End Sub

    Protected Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Protected Sub btnPreferences_Click(sender As Object, e As EventArgs) Handles btnPreferences.Click

        OpenPreferences()

        ' Keep this here because the new preferences may affect grids on the form
        Me.ReloadGrid()

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' An empty list means nothing is ticked; the message is shown and nothing is built.
        If marlSelected.Count = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErSelectBeforePrint, "", "")
            Exit Sub
        End If

        Call PrintSelectedInvoices(False)

    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        If marlSelected.Count = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErSelectBeforePreview, "", "")
            Exit Sub
        End If

        Call PrintSelectedInvoices(True)
    End Sub

    Private Sub PrintSelectedInvoices(bPreview As Boolean)

        Dim nRow As Integer
        Dim objTrans As clsGXTransactions
        Dim objInvoice As SectionDocument
        Dim nPage As Section.Page
        Using frmRptVwr As New frmReportViewer
        Dim sPrinter As String
        Dim iNumCopies As Integer

        ' Test for preferences
        sPrinter = mgrGXPreferences.Settings.GetInvoicePrinterOrDefault
        ' The printer is checked once before any invoice is built; if none is set, the user is
        ' sent to preferences and nothing prints.
        If sPrinter Is Nothing OrElse sPrinter.Length = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
            Me.OpenPreferences()
            Exit Sub
        End If

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Step through rows to collate sections
        For nRow = Me.flxMain.agxFirstRow To Me.flxMain.agxLastRow
            If Me.flxMain.GetCellCheck(nRow, meCols.iSelected) = CheckEnum.Checked Then

                objTrans = flxMain.Item(nRow, meCols.objInvoice)
                ' Copies come from the row, not from preferences, so the user can print different
                ' counts per invoice.
                iNumCopies = CInt(flxMain.Item(nRow, meCols.iNumCopies))

                objInvoice = GetInvoice(objTrans, bPreview, iNumCopies)

                ' Any invoice that fails stops the whole batch, and pages already collected are
                ' not printed.
                If objInvoice Is Nothing Then
                    'Error message will have been displayed from GetInvoice()
                    Exit Sub
                End If

                ' Copies are made by appending the invoice's pages again, so 2 copies of a 1-page
                ' invoice add 2 pages to the viewer document.
                For iCopyCount As Integer = 1 To iNumCopies
                    For Each nPage In objInvoice.Pages
                        frmRptVwr.Viewer1.Document.Pages.Add(nPage)
                    Next
                Next

            End If
        Next


        'Test if any pages have been created.
        If frmRptVwr.Viewer1.Document.Pages.Count = 0 Then
            ' Shows whatever error glbError holds when no page was collected.
            glbError.ShowError()
            Exit Sub
        End If

        Windows.Forms.Cursor.Current = Cursors.Default

        frmRptVwr.Text = utlMsg.GetString(utlMsgBase.Reports.RptPrintInvoice, "", "", "")
        frmRptVwr.Viewer1.Document.Printer.PrinterSettings.PrinterName = sPrinter
        ' Printer copies are forced to 1 because the copies already exist as repeated pages; a
        ' higher value would multiply them again.
        frmRptVwr.Viewer1.Document.Printer.DefaultPageSettings.PrinterSettings.Copies = 1

        ' Show report viewer
        If bPreview Then
            ' Only a Yes result from the viewer marks the invoices as printed; any other result
            ' leaves their printed flags unchanged.
            If frmRptVwr.ShowDialog = Windows.Forms.DialogResult.Yes Then
                MarkAsPrinted()
            End If
        Else
            ' Print Directly
            If frmRptVwr.Viewer1.Document.Printer.PrinterSettings.IsValid Then
                Try
                    ' The second argument passed to Print depends on the UI language and is True
                    ' only for English.
                    If prxLanguage.IsEnglish Then
                        frmRptVwr.Viewer1.Print(False, True)
                    Else
                        frmRptVwr.Viewer1.Print(False, False)
                    End If
                Catch excErr As System.Drawing.Printing.InvalidPrinterException
                    ' A printer that fails while printing sends the user to preferences and leaves
                    ' the invoices unmarked.
                    utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
                    OpenPreferences()
                    Exit Sub

                End Try

            Else
                utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
                OpenPreferences()
                Exit Sub
            End If

            ' Reached only when the print call did not throw, so only then are invoices marked as
            ' printed.
            MarkAsPrinted()
        End If

        End Using

    End Sub

    Private Sub MarkAsPrinted()

        Dim nRow As Integer
        Dim objTrans As clsGXTransactions

        With flxMain
            ' Marks every ticked row both in the grid text and in storage through
            ' UpdateTransaction; the grid is not reloaded, so printed rows stay listed until the
            ' next reload even when printed items are excluded.
            For nRow = .agxFirstRow To .agxLastRow
                If .GetCellCheck(nRow, meCols.iSelected) = CheckEnum.Checked Then
                    .Item(nRow, meCols.iPrinted) = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")

                    objTrans = .Item(nRow, meCols.objInvoice)
                    objTrans.HasBeenPrinted = True
                    mgrGXTransactions.UpdateTransaction(objTrans, True)

                End If
            Next nRow
        End With


    End Sub

    Private Sub BaseForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) _
        Handles MyBase.Closing

        ' Remove observers
        RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData

    End Sub

    ''' <summary>
    ''' Checks the invoice printer and copy preferences, then builds one invoice document through
    ''' frmInvoicePrintRptDlg using the row's copy count, the preference printer and the preference
    ''' template; returns Nothing after showing a message if a check fails.
    ''' </summary>
    Private Function GetInvoice(objTransaction As clsGXTransactions, bPreview As Boolean, intNumCopies As Integer) As SectionDocument

        Dim rptObj As New frmInvoicePrintRptDlg
        Dim objPreferences As clsGXPreferences

        objPreferences = mgrGXPreferences.Settings

        'Check that there is a warning message to print and a printer to print to or quit
        If objPreferences.GetInvoicePrinterOrDefault Is Nothing Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
            Return Nothing
        End If

        'Check that copies to print is more than 0 or quit
        If objPreferences.InvoiceCopiesToPrint = 0 Or objPreferences.GetInvoicePrinterOrDefault.Length = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
            Return Nothing
        End If

        rptObj.Transaction = objTransaction
        rptObj.NumberCopies = intNumCopies
        rptObj.PrinterName = objPreferences.GetInvoicePrinterOrDefault
        rptObj.InvoiceTemplate = objPreferences.InvoiceTemplate

        Return rptObj.GetDocument


    End Function

    ''' <summary>
    ''' Builds a test invoice with the detail lines given, using the printer and template stored by
    ''' PrintInvoiceTest and the copy count from preferences, then passes it to ShowTestReportQuiet.
    ''' </summary>
    Private Function InvoicePrint(transTest As clsGXTransactions, transDetail As List(Of clsLinqInvoice), bPreview As Boolean) As Boolean

        Dim rptObj As New frmInvoicePrintRptDlg

        'check that there is a warning mesage to print and a printer to print to or Quit Cancel Sub
        If msPrinterName = String.Empty Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
            Return False
        End If

        'check that copies to print is more than 0  or Quit Cancel Sub
        If mgrGXPreferences.Settings.InvoiceCopiesToPrint = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
            Return False
        End If


        rptObj.Transaction = transTest

        rptObj.NumberCopies = mgrGXPreferences.Settings.InvoiceCopiesToPrint

        rptObj.InvoiceTemplate = mintInvoiceTemplate

        If msPrinterName <> String.Empty Then
            rptObj.PrinterName = msPrinterName
        Else
            rptObj.PrinterName = mgrGXPreferences.Settings.GetInvoicePrinterOrDefault
        End If

        rptObj.ShowTestReportQuiet(bPreview, transDetail)

    End Function

    ''' <summary>
    ''' Entry point for printing a test invoice: stores the template and printer in fields for
    ''' InvoicePrint and always asks for a preview.
    ''' </summary>
    Public Sub PrintInvoiceTest(transTest As clsGXTransactions, transDetailTest As List(Of clsLinqInvoice), intInvoiceTemplate As mgrGXStatic.genmInvoiceTemplate, sPrinterName As String)

        'Copy across parameters

        mintInvoiceTemplate = intInvoiceTemplate

        msPrinterName = sPrinterName

        'Call Print or Auto Print procedures, passing Booleans determining what we want to do
        InvoicePrint(transTest, transDetailTest, True)


    End Sub

    Private Sub Register()
        ' Register this form as a observer
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData
    End Sub

    Public Shadows Sub RefreshData(ByVal Sender As System.Object, ByVal Args As ObserverEventArgs)
        ' Sender carries the observer message code, not the sending object. Only iTransactionRecorded
        ' causes a reload.
        Select Case CType(Sender, mgrGXObserver.enmObserverMessages)
            Case mgrGXObserver.enmObserverMessages.iTransactionRecorded
                ReloadGrid()
        End Select
    End Sub

    ''' <summary>
    ''' MapToGrid clears every tick, so UpdateSelectedQueued must follow to bring the selected list
    ''' and status count back to zero.
    ''' </summary>
    Public Sub ReloadGrid()

        MapToGrid()
        UpdateSelectedQueued()

    End Sub

    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) _
        Handles MyBase.Load

        ' Apply French captions, if necessary
        If Not prxLanguage.IsEnglish() Then

            ' The French captions are set only when the UI is not English; the include-printed
            ' caption below comes from the message table in both languages.
            Me.Text = "Factures en attente d’impression" ' Print Queue - Invoices
            Me.lblHeader.agxText() = "Factures" ' Invoices
            Me.btnSelectAll.Text = "&Tout" ' &All 
            Me.btnPreferences.Text = "&Préférences" ' Prefere&nces
            Me.btnClose.Text = "&Fermer" ' &Close
            Me.btnPreview.Text = "&Aperçu avant impression" ' Print P&review

        End If

        Me.chkIncludePrinted.Text = utlMsg.GetString(utlMsgBase.Queues.chkIncludePrinted, "", "", "") ' Include Items Already Printed

    End Sub

    Private Sub DateRange_valueChanged(sender As Object, e As EventArgs) Handles ctlDateRange.agxDatesChanged
        ReloadGrid()
    End Sub

    Private Sub chkIncludePrinted_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludePrinted.CheckedChanged
        ReloadGrid()
    End Sub

    Private Sub flxMain_agxCellCheckChanged(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxMain.agxCellCheckChanged
        ' Every tick or untick recounts the selection so the Print and Preview checks see the
        ' current state.
        UpdateSelectedQueued()
    End Sub
End Class
