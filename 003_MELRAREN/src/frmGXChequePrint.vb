' Lists cheque transactions in a date range for the user to tick, then previews or prints the
' ticked ones as one combined report and records them as printed. InitializeForm sets the date
' range, fetches the cheque list into mlstChequeQueue, builds the grid columns, fills the rows and
' subscribes to the shared observer so that a recorded transaction reloads the grid. Changing the
' dates or the include-printed box also reloads through ReloadGrid, which fetches again, rebuilds
' the rows unchecked and resyncs marlSelected. Printing reads the ticked rows straight from the
' grid, maps each back to its list entry by transaction ID and renders it through GetCheque, and
' MarkAsPrinted writes the printed state to both the grid and the stored transaction.
Partial Friend Class frmGXChequePrint
    Inherits frmBase
    Implements IAEForm

#Region "Member Variables"


#Region "Enums"

    ''' <summary>
    ''' Each member's value is a grid column index, so this order must match the order of the
    ''' agxAddCol calls in FormatGrid; reordering one without the other puts data under the wrong
    ''' heading.
    ''' </summary>
    Enum meCols
        iAuditNumber
        iTransId
        iSelected
        iDate
        iNumber
        iPayeeInfo
        iAmountVal
        iPurchaseOrPayroll
        iPrinted
    End Enum

#End Region

#End Region

#Region "Properties"

    Private mbNextClickIsSelectAll As Boolean = True
    ''' <summary>
    ''' -1 means no sort has been recorded yet, and MapToGrid then falls back to descending audit
    ''' number; the AfterSort handler sets it.
    ''' </summary>
    Private miLastSort As Integer = -1
    Private miLastSortDirection As C1.Win.C1FlexGrid.SortFlags = C1.Win.C1FlexGrid.SortFlags.Ascending
    ''' <summary>
    ''' Holds the current fetch from GetCheques. Grid rows refer back into it by transaction ID, and
    ''' MarkAsPrinted updates its entries in place.
    ''' </summary>
    Private mlstChequeQueue As List(Of clsGXTransactions)
    ''' <summary>
    ''' Holds the transaction IDs of checked rows and is rebuilt by UpdateSelectedQueued. The print
    ''' and preview buttons only test its count; the cheques actually rendered are read from the
    ''' grid checks.
    ''' </summary>
    Private marlSelected As New ArrayList
    Private marlSelectedTrash As New ArrayList

#End Region

#Region "Form Paint"

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            Call Me.AESetupBase(Me)

            ' The date range is set before GetData because the fetch reads agxDateFrom and
            ' agxDateTo from this control.
            Me.ctlDateRange.AESetup()
            Me.ctlDateRange.agxTrySet(agxDateRangeWide.menmDateRanges.CurrentMonth)

            Call Me.GetData()

            ' The columns must exist before MapToGrid writes cells by meCols index.
            Call Me.FormatGrid()
            Call Me.MapToGrid()

            Call Me.Register()
            Call Me.AESetupResize()

        Catch ex As Exception
            ' The error is recorded, not shown; a caller such as OpenPreferences calls
            ' glbError.ShowError when this returns False.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function
    Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Call Me.flxMain.agxTurnOnHighlighting(Me.btnSelectAll, meCols.iSelected)
    End Sub
    Private Sub Form_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        ' A Static local persists across activations, so the selection sync runs on the first
        ' activation only, not each time the form regains focus.
        Static mbFormActivated As Boolean
        If Not mbFormActivated Then
            mbFormActivated = True
            UpdateSelectedQueued()
        End If
    End Sub
    Private Sub FormatGrid()

        With Me.flxMain
            Call .agxInitializeGrid()

            Call .agxSetKeyActionEnterOff()
            Call .agxSetKeyActionTabOff()
            Call .agxSetFixedRows(1)
            Call .agxSetRowCount(0)
            .agxExtendLastCol = True

            ' The audit number and transaction ID columns have zero width, so they act as hidden
            ' keys; the ID is used to find list entries when printing and marking.
            Call .agxAddCol(agxFlexGrid.meStyle.iInteger, String.Empty, 0, False)                                         ' Audit Number
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)                                  ' Trans Id
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, String.Empty, 20, True)                            ' Selected
            Call .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(1788748392, "", "", ""), 80, True)         ' Date
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1324045447, "", "", ""), 80, True)      ' Reference
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1669356826, "", "", ""), 185, True)      ' Payee
            Call .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-1831445984, "", "", ""), 95, True)    ' Amount
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, utlMsg.GetString(1161975686, "", "", ""), 55, True) ' Purchase or Payroll
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, utlMsg.GetString(-1492894890, "", "", ""), 55, True) ' Printed
        End With
    End Sub
    Private Sub GetData()
        Me.mlstChequeQueue = mgrGXTransactions.GetCheques(ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo, chkIncludePrinted.AEValue)
        mbNextClickIsSelectAll = True
    End Sub

#End Region

#Region "Grid Paint"

    Private Sub UpdateSelectedQueued()
        marlSelected.Clear()
        ' Collects the transaction ID of each checked data row. Clearing first means a row that
        ' was unchecked drops out too.
        For intRow = flxMain.agxFirstRow To flxMain.agxLastRow
            If flxMain.GetCellCheck(intRow, meCols.iSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                marlSelected.Add(CStr(flxMain.Item(intRow, meCols.iTransId)))
            End If
        Next

    End Sub
    Private Sub MapToGrid()
        Dim intRow As Integer
        With Me.flxMain
            ' BeginUpdate and EndUpdate suppress repainting while all rows are rebuilt.
            .BeginUpdate()
            .agxClearRows()

            For Each objChequeQueue In mlstChequeQueue
                intRow = .agxAddRow

                .Item(intRow, meCols.iAuditNumber) = objChequeQueue.AuditNumber
                .Item(intRow, meCols.iTransId) = objChequeQueue.TransactionID
                .Item(intRow, meCols.iDate) = objChequeQueue.TransactionDate
                .Item(intRow, meCols.iNumber) = objChequeQueue.Reference
                .Item(intRow, meCols.iPayeeInfo) = objChequeQueue.Description
                .Item(intRow, meCols.iAmountVal) = objChequeQueue.Amount
                ' This column and the Printed column pick from the same two message strings; a
                ' TransactionType of "E" selects the first.
                .Item(intRow, meCols.iPurchaseOrPayroll) = utlMsg.GetString(If(objChequeQueue.TransactionType = "E", -47409236, 126412010), "", "", "")
                .Item(intRow, meCols.iPrinted) = utlMsg.GetString(If(objChequeQueue.HasBeenPrinted, -47409236, 126412010), "", "", "")
                ' Every rebuilt row starts unchecked, so any earlier selection is dropped on
                ' reload.
                .agxSetCellCheck(intRow, meCols.iSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)


            Next

            ' Reapplies the last sort captured in AfterSort so a reload keeps the user's ordering.
            ' For example, after a sort on Amount ascending, miLastSort holds the iAmountVal index
            ' and the same sort is redone.
            If miLastSort <> -1 Then
                .Sort(miLastSortDirection, miLastSort)
            Else
                .Sort(C1.Win.C1FlexGrid.SortFlags.Descending, meCols.iAuditNumber)
            End If
            .EndUpdate()
        End With
    End Sub

#End Region

#Region "Grid Control Events"

    Private Sub agxFlexMain_AfterSort(sender As Object, e As C1.Win.C1FlexGrid.SortColEventArgs) Handles flxMain.AfterSort
        miLastSort = e.Col
        miLastSortDirection = e.Order
    End Sub

#End Region

#Region "Form Related Events"

    Private Sub OpenPreferences()
        Dim frmPreferences As New frmGXPreferences
        With frmPreferences
            ' Opens modally on the cheque tab. If its initialization fails, the recorded error is
            ' shown and no dialog opens.
            .AEDialog = True
            If Not .InitializeForm Then
                Call glbError.ShowError()
                Exit Sub
            End If
            .FocusTab = .tabCheques
            Call .ShowDialog()
        End With
    End Sub
    Protected Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Call Me.Close()
    End Sub
    Protected Sub btnPreferences_Click(sender As System.Object, e As System.EventArgs) Handles btnPreferences.Click
        Call OpenPreferences()
    End Sub


    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click

        ' An empty selection stops here with a message before any report is built.
        If Me.marlSelected.Count = 0 Then
            Call utlMsg.ShowErrorMessage(1239645122, "", "")
            Exit Sub
        End If
        Call Me.PrintSelectedCheques(False)

    End Sub


    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        If Me.marlSelected.Count = 0 Then
            Call utlMsg.ShowErrorMessage(-1495196681, "", "")
            Exit Sub
        End If
        Call Me.PrintSelectedCheques(True)
    End Sub

    ''' <summary>
    ''' Builds a single cheque for one transaction ID and shows it in a non-modal viewer. Unlike
    ''' PrintSelectedCheques, it does not open preferences when no printer is set and does not mark
    ''' the cheque printed.
    ''' </summary>
    Public Sub ShowReportQuiet(ByVal strTransactionID As String)
        Dim frmViewer As New frmReportViewer

        Dim strPrinter = mgrGXPreferences.Settings.GetChequePrinterOrDefault
        ' A missing or empty cheque printer aborts. The viewer created above is disposed on every
        ' early exit.
        If strPrinter Is Nothing OrElse strPrinter.Length = 0 Then
            Call utlMsg.ShowErrorMessage(-894508324, "", "")
            Call frmViewer.Dispose()
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim cTrans As clsGXTransactions = mgrGXTransactions.GetByKey(strTransactionID)
        Dim objChequeDoc As GrapeCity.ActiveReports.Document.SectionDocument = GetCheque(cTrans)
        If objChequeDoc Is Nothing Then
            Call frmViewer.Dispose()
            Exit Sub
        End If

        ' The viewer document takes the cheque's page settings before its pages are copied in.
        frmViewer.Viewer1.Document.Printer.DefaultPageSettings = objChequeDoc.Printer.DefaultPageSettings
        For Each objPage As GrapeCity.ActiveReports.Document.Section.Page In objChequeDoc.Pages
            frmViewer.Viewer1.Document.Pages.Add(objPage)
        Next

        If frmViewer.Viewer1.Document.Pages.Count = 0 Then
            Call glbError.ShowError()
            Call frmViewer.Dispose()
            Exit Sub
        End If
        Cursor.Current = Cursors.Default

        frmViewer.Text = utlMsg.GetString(-231015098, "", "", "")
        frmViewer.Viewer1.Document.Printer.PrinterSettings.PrinterName = strPrinter
        frmViewer.Viewer1.Document.Printer.DefaultPageSettings.PrinterSettings.Copies = 1
        frmViewer.Show()

    End Sub


    ''' <summary>
    ''' Renders every checked row as a cheque and concatenates all their pages into one viewer
    ''' document, then either previews it or sends it straight to the printer.
    ''' </summary>
    Private Sub PrintSelectedCheques(ByVal bPreview As Boolean)
        Dim frmViewer As New frmReportViewer
        Dim bFirstCheque As Boolean = True

        Dim strPrinter As String = mgrGXPreferences.Settings.GetChequePrinterOrDefault
        If strPrinter Is Nothing OrElse strPrinter.Length = 0 Then
            Call utlMsg.ShowErrorMessage(-894508324, "", "")
            Call OpenPreferences()
            Call frmViewer.Dispose()
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' Starts at 1 to skip the single fixed header row set in FormatGrid.
        For lngRow As Integer = 1 To flxMain.agxLastRow
            If flxMain.GetCellCheck(lngRow, meCols.iSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then

                ' The hidden transaction ID links the row to its list entry, because a sorted grid
                ' no longer follows list order.
                Dim intListIndex As Integer = mlstChequeQueue.FindIndex(Function(x) x.TransactionID = CStr(flxMain.GetData(lngRow, meCols.iTransId)))
                Dim objChequeDoc As GrapeCity.ActiveReports.Document.SectionDocument = GetCheque(mlstChequeQueue(intListIndex))

                ' If any cheque fails to render, the jump skips the remaining rows, the printing
                ' and the marking; only the viewer is disposed.
                If objChequeDoc Is Nothing Then
                    GoTo GetOut
                End If

                ' Page settings come from the first cheque only; later cheques add pages but not
                ' settings.
                If bFirstCheque Then
                    frmViewer.Viewer1.Document.Printer.DefaultPageSettings = objChequeDoc.Printer.DefaultPageSettings
                    bFirstCheque = False
                End If

                For Each objPage As GrapeCity.ActiveReports.Document.Section.Page In objChequeDoc.Pages
                    frmViewer.Viewer1.Document.Pages.Add(objPage)
                Next

            End If
        Next

        ' No pages means nothing was rendered, so the previously recorded error is shown.
        If frmViewer.Viewer1.Document.Pages.Count = 0 Then
            Call glbError.ShowError()
            Call frmViewer.Dispose()
            Exit Sub
        End If
        Cursor.Current = Cursors.Default

        frmViewer.Text = utlMsg.GetString(-231015098, "", "", "")
        frmViewer.Viewer1.Document.Printer.PrinterSettings.PrinterName = strPrinter
        frmViewer.Viewer1.Document.Printer.DefaultPageSettings.PrinterSettings.Copies = 1

        If bPreview Then
            ' In preview, the cheques are marked printed only when the viewer dialog returns Yes.
            If frmViewer.ShowDialog() = DialogResult.Yes Then
                Call Me.MarkAsPrinted()
            End If
        Else
            ' An invalid printer, or one that throws InvalidPrinterException while printing, shows
            ' the printer message and opens preferences; nothing is marked in that case.
            If frmViewer.Viewer1.Document.Printer.PrinterSettings.IsValid Then
                Try
                    If prxLanguage.IsEnglish Then
                        frmViewer.Viewer1.Print(False, True)
                    Else
                        frmViewer.Viewer1.Print(False, False)
                    End If
                Catch ex As System.Drawing.Printing.InvalidPrinterException
                    Call utlMsg.ShowErrorMessage(-894508324, "", "")
                    Call OpenPreferences()
                    Call frmViewer.Dispose()
                    Exit Sub
                End Try
            Else
                Call utlMsg.ShowErrorMessage(-894508324, "", "")
                Call OpenPreferences()
                Call frmViewer.Dispose()
                Exit Sub
            End If
            ' Reached only after Print returns without the printer exception.
            Call Me.MarkAsPrinted()
        End If

' Shared exit for both the normal path and a failed render.
GetOut:
        Call frmViewer.Dispose()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes the printed marker into each checked row, sets HasBeenPrinted on the matching list
    ''' entry and saves it through UpdateTransaction. A row whose ID is not found in the list gets
    ''' only the grid text.
    ''' </summary>
    Private Sub MarkAsPrinted()

        'Mark the transactions in the queue
        For iRow As Integer = Me.flxMain.Rows.Count - 1 To 1 Step -1
            If flxMain.GetCellCheck(iRow, meCols.iSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                Me.flxMain.Item(iRow, meCols.iPrinted) = utlMsg.GetString(-47409236, "", "", "")
                Dim intListIndex As Integer = mlstChequeQueue.FindIndex(Function(x) x.TransactionID = CStr(flxMain.GetData(iRow, meCols.iTransId)))
                If intListIndex <> -1 Then
                    mlstChequeQueue(intListIndex).HasBeenPrinted = True
                    mgrGXTransactions.UpdateTransaction(mlstChequeQueue(intListIndex), True)
                End If
            End If

        Next

    End Sub

    Private Sub BaseForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Detaches the handler added in Register, so the shared observer stops calling RefreshData
        ' on a closing form.
        RemoveHandler mgrGXObserver.GetObserver().Refresh, AddressOf RefreshData
    End Sub

    ''' <summary>
    ''' Sets up a cheque report dialog from current preferences (printer, and the template chosen by
    ''' ChequeTemplateID) plus the transaction, with its Reference as the cheque number. Returns the
    ''' rendered document, which callers treat as a failure when it is Nothing.
    ''' </summary>
    Private Function GetCheque(objChequeTrans As clsGXTransactions) As GrapeCity.ActiveReports.Document.SectionDocument
        Dim dlgRpt As New frmChequePrintRptDlg
        Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings
        dlgRpt.PrinterName = objPrefs.GetChequePrinterOrDefault
        dlgRpt.ChequeTemplate = mgrGXChequeTemplate.GetByKey(objPrefs.ChequeTemplateID)
        objPrefs = Nothing
        dlgRpt.Transaction = objChequeTrans
        dlgRpt.ChequeNumber = objChequeTrans.Reference
        Return dlgRpt.GetDocument
    End Function
#End Region

#Region "Observer Registration Methods"

    Private Sub Register()
        AddHandler mgrGXObserver.GetObserver().Refresh, AddressOf RefreshData
    End Sub
    Private Sub RefreshData(Sender As Object, Args As ObserverEventArgs)
        ' The observer passes its message code as Sender. Only a recorded transaction triggers a
        ' reload; other messages are ignored.
        Select Case CType(Sender, mgrGXObserver.enmObserverMessages)
            Case mgrGXObserver.enmObserverMessages.iTransactionRecorded
                Call ReloadGrid()
        End Select
    End Sub

    ''' <summary>
    ''' Order matters: fetch, rebuild the rows (all unchecked), then resync marlSelected so it no
    ''' longer holds IDs from the old rows.
    ''' </summary>
    Private Sub ReloadGrid()
        GetData()
        MapToGrid()
        UpdateSelectedQueued()
    End Sub


#End Region

#Region "Initialize"

    ''' <summary>
    ''' Runs on Load. A non-English session overrides the captions with fixed French text, while the
    ''' checkbox caption always comes from the message table.
    ''' </summary>
    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not prxLanguage.IsEnglish Then
            Text = "Chèques en attente d’impression "
            lblHeader.agxText = "Chèques"
            btnSelectAll.Text = "&Tout"
            btnPreferences.Text = "&Préférences"
            btnClose.Text = "&Fermer"
            btnPreview.Text = "&Aperçu avant impression"
        End If
        chkIncludePrinted.Text = utlMsg.GetString(181725050, "", "", "")
    End Sub

    ''' <summary>
    ''' Any date change fetches again and discards the current selection.
    ''' </summary>
    Private Sub DateRange_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlDateRange.agxDatesChanged
        ReloadGrid()
    End Sub

    Private Sub chkIncludePrinted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludePrinted.CheckedChanged
        ReloadGrid()
    End Sub

#End Region

    Private Sub flxMain_agxCellCheckChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxMain.agxCellCheckChanged
        UpdateSelectedQueued()
    End Sub

End Class
