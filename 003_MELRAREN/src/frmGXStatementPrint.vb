' Lists active customer contacts with their receivable balance at the date range's end date, and
' lets the user tick rows to preview or print statements for them. InitializeForm loads contacts
' and balances (GetData), builds the grid columns and fills one row per contact (MapToGrid).
' ReloadGrid repeats that load, map and recount whenever the date range changes or preferences
' close. UpdateSelectedQueued caches the ticked contact numbers in marlSelected, which the Print
' and Preview buttons check first. PrintSelectedStatements merges each ticked contact's statement
' pages into one viewer document; after a print, or a preview closed with Yes,
' MarkGeneratedAndPrinted stamps and saves each contact's last statement date.
Imports C1.Win.C1FlexGrid
Imports GrapeCity.ActiveReports.Document
Imports MELRAREN.Extensions

Friend Class frmGXStatementPrint
    Inherits MELRAREN.frmBase
    Implements IAEForm

#Region "  Class level declarations "

    ''' <summary>
    ''' Grid column indexes; the order must match the agxAddCol calls in FormatGrid, because every
    ''' cell is addressed through these values. iContactNo is added with width 0 and holds the key
    ''' used to find the row's contact in mlstStatementQueue.
    ''' </summary>
    Public Enum meCols
        iContactNo
        iSelected
        iCustomerInfo
        iAmountVal
        iNumCopies
        iLastPrintDate
    End Enum

    ''' <summary>
    ''' Reset to True by GetData each time a new end date loads fresh data.
    ''' </summary>
    Private mbNextClickIsSelectAll As Boolean = True

    ''' <summary>
    ''' -1 means the user has not sorted yet; AfterSort records the column and direction so
    ''' MapToGrid can reapply them after rebuilding rows.
    ''' </summary>
    Private miLastSort As Integer = -1
    Private miLastSortDirection As SortFlags = SortFlags.Ascending

    ''' <summary>
    ''' Contacts for the current end date; grid rows are matched back to them by ContactID, not by
    ''' position. mdicBalances is keyed by the same contact id.
    ''' </summary>
    Private mlstStatementQueue As New List(Of clsGXContacts)
    Private mdicBalances As New Dictionary(Of String, clsGXContactBalance)
    'to check whether to select all or not
    Private marlSelected As New ArrayList

#End Region

#Region "  Setup Procedures "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' GetData must run before FormatGrid and MapToGrid, since mapping reads the loaded lists. On
    ''' failure the error is recorded in glbError and False is returned for the caller to report.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Try
            'Register this form with AE base class
            Me.AESetupBase(Me)

            Me.ctlDateRange.AESetup()

            'Fill controls with data
            SetGUIStrings()
            SetupControls()
            Call Me.GetData()

            'Perform initial mapping of data to grid
            Me.FormatGrid()
            Me.MapToGrid()

            'Perform custom sizing
            Me.AESetupResize()

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Runs once the form is visible, tying row highlighting to the Select All button and the
        ' selection column.
        Me.flxMain.agxTurnOnHighlighting(Me.btnSelectAll, meCols.iSelected)

    End Sub

    Private Sub SetGUIStrings()

        Me.chkIncPaidInvoice.Text = utlMsg.GetString(utlMsgBase.frmStatementQueue.optShowPaidInvoices, "", "", "")

    End Sub

    Private Sub SetupControls()

        Me.chkIncPaidInvoice.AEValue = True

    End Sub

    Private Sub Form_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Static, so only the first activation counts the selection; later activations leave the
        ' status label alone.
        Static blnActivated As Boolean

        If blnActivated = False Then

            blnActivated = True
            Me.UpdateSelectedQueued()

        End If

    End Sub

    Private Sub FormatGrid()

        With Me.flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, String.Empty, 18, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.frmStatementQueue.lblTableContact, "", "", ""), 280, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(utlMsgBase.Queues.StatementAmount, "", "", ""), 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iNumberofCopies, utlMsg.GetString(utlMsgBase.frmStatementQueue.lblNumCopies, "", "", ""), 100, True, 3)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, utlMsg.GetString(utlMsgBase.frmStatementQueue.lblTableDate, "", "", ""), 80, True)
            .AutoSizeRow(0)
        End With

    End Sub

    Private Sub GetData()

        ' Static, so the last loaded end date survives between calls; changing only the start date
        ' therefore skips the reload and keeps the current lists.
        Static dteLastToDate As Date = glbConstants.cndtEmptyDate

        If dteLastToDate <> Me.ctlDateRange.agxDateTo Then

            dteLastToDate = Me.ctlDateRange.agxDateTo

            Me.mlstStatementQueue.Clear()
            Me.mdicBalances.Clear()

            Me.mlstStatementQueue = mgrGXContacts.GetActiveListByContactType(mgrGXStatic.genmContactType.Customer)
            Me.mdicBalances = mgrGXBalances.GetContactBalances(Me.ctlDateRange.agxDateTo)
            Me.mbNextClickIsSelectAll = True

        End If

    End Sub

    ''' <summary>
    ''' Row 0 is the fixed header, so data rows run from 1. Example: 5 grid rows with 2 ticked gives
    ''' the status message 2 and 4.
    ''' </summary>
    Private Sub UpdateSelectedQueued()

        Me.marlSelected.Clear()

        For intRow As Integer = 1 To Me.flxMain.Rows.Count - 1
            If Me.flxMain.GetCellCheck(intRow, meCols.iSelected) = CheckEnum.Checked Then
                Me.marlSelected.Add(CStr(Me.flxMain(intRow, meCols.iContactNo)))
            End If
        Next

        Me.lblStatus.agxText = utlMsg.GetString(utlMsgBase.Queues.StatementsSelected, Me.marlSelected.Count.ToString, CStr(Me.flxMain.Rows.Count - 1), "")

    End Sub

#End Region

#Region "  Mapping"

    ''' <summary>
    ''' Rebuilds every row from scratch with its box unticked, so any earlier selection is lost on
    ''' each reload.
    ''' </summary>
    Private Sub MapToGrid()

        'Map each contact to the grid

        Dim intRow As Integer

        With Me.flxMain
            .BeginUpdate()
            .agxClearRows()

            For Each objItem As clsGXContacts In Me.mlstStatementQueue

                ' TryGetValue writes into BalanceReport; a contact with no balance entry gets
                ' Nothing there and shows 0 in the amount column.
                Me.mdicBalances.TryGetValue(objItem.ContactID, objItem.BalanceReport)

                intRow = .agxAddRow()
                .Item(intRow, meCols.iContactNo) = objItem.ContactID
                .Item(intRow, meCols.iCustomerInfo) = objItem.FullName
                .Item(intRow, meCols.iAmountVal) = If(objItem.BalanceReport Is Nothing, 0D, objItem.BalanceReport.ReceivableBalance)
                ' The copy count is reset to the preference default on every reload; the user may
                ' edit it per row before printing.
                .Item(intRow, meCols.iNumCopies) = mgrGXPreferences.Settings.StatementCopiesToPrint 'default the number of copies from the preferences
                If objItem.LastReceivablesStatementDateNullable.HasValue Then .Item(intRow, meCols.iLastPrintDate) = objItem.LastReceivablesStatementDate.ToString("d") Else .Item(intRow, meCols.iLastPrintDate) = String.Empty
                .agxSetCellCheck(intRow, meCols.iSelected, CheckEnum.Unchecked)

            Next

            ' Reapplies the user's last sort, since the rows were rebuilt in list order.
            If Me.miLastSort <> -1 Then .Sort(Me.miLastSortDirection, Me.miLastSort)
            .EndUpdate()

        End With

    End Sub

#End Region

#Region "  Grid Events"

    Private Sub cflxMain_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles flxMain.AfterSort

        'Capture the last sorted column for resorting later on when grid refresh
        Me.miLastSort = e.Col
        Me.miLastSortDirection = e.Order

    End Sub

    ''' <summary>
    ''' Modal, opened on the Statements tab; nothing is returned about changes, so callers reload or
    ''' retry as needed.
    ''' </summary>
    Private Sub OpenPreferences()

        'Call up the Preferences screen for the correct default printer assignments
        Dim frmPreferences As frmGXPreferences = New frmGXPreferences
        frmPreferences.AEDialog = True
        If Not frmPreferences.InitializeForm Then
            glbError.ShowError()
            Exit Sub
        End If
        frmPreferences.FocusTab = frmPreferences.tabStatements
        frmPreferences.ShowDialog()

    End Sub

#End Region

#Region "  Control Events "

    Protected Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Protected Sub btnPreferences_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreferences.Click

        Me.OpenPreferences()
        ' Reloading picks up a changed default copy count but also unticks all rows.
        Me.ReloadGrid()

    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click

        'validate that at least one was selected
        If Me.marlSelected.Count = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErSelectBeforePrint, "", "")
            Exit Sub
        End If
        Me.PrintSelectedStatements(False)

    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click

        'validate that at least one was selected
        If Me.marlSelected.Count = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErSelectBeforePreview, "", "")
            Exit Sub
        End If
        PrintSelectedStatements(True)

    End Sub

    ''' <summary>
    ''' First pass rejects any ticked row with zero copies before any statement is built; the second
    ''' pass builds and merges the documents. The same copy count goes to GetStatement and also sets
    ''' how many times the pages are appended.
    ''' </summary>
    Private Sub PrintSelectedStatements(ByVal blnPreview As Boolean)

        Using objfrmPrintPreview As New frmReportViewer
        Dim strStatementPrinter As String = mgrGXPreferences.Settings.GetStatementPrinterOfDefault

        'first check that all the checked items have a print number > 0,
        'if not display error message and open preferences
        For iRow As Integer = 1 To Me.flxMain.Rows.Count - 1
            ' A zero copy count shows an error and opens Preferences, and nothing is printed.
            If Me.flxMain.GetCellCheck(iRow, meCols.iSelected) = CheckEnum.Checked AndAlso CInt(Me.flxMain.Item(iRow, meCols.iNumCopies)) = 0 Then
                utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
                Me.OpenPreferences()
                Exit Sub
            End If
        Next

        Cursor.Current = Cursors.WaitCursor
        For iRow As Integer = 1 To Me.flxMain.Rows.Count - 1
            'for each row that is checked get the object and print the statement

            If Me.flxMain.GetCellCheck(iRow, meCols.iSelected) = CheckEnum.Checked Then

                ' Looked up by contact id because a sorted grid no longer matches list order.
                Dim intIndex As Integer = Me.mlstStatementQueue.FindIndex(Function(x) x.ContactID = CStr(Me.flxMain.Item(iRow, meCols.iContactNo)))

                Dim objStatement As SectionDocument = Me.GetStatement(Me.mlstStatementQueue(intIndex), CInt(Me.flxMain.Item(iRow, meCols.iNumCopies)), Me.ctlDateRange.agxDateFrom, Me.ctlDateRange.agxDateTo)

                ' Contacts whose statement comes back as Nothing add no pages.
                If objStatement IsNot Nothing AndAlso Not objStatement.Self Is Nothing Then

                    For intCopy As Integer = 1 To CInt(Me.flxMain.Item(iRow, meCols.iNumCopies))
                        objfrmPrintPreview.Viewer1.Document.Pages.AddRange(objStatement.Pages)
                    Next
                    objStatement = Nothing

                End If

            End If

        Next

        'validate that something was added to the preview page
        If objfrmPrintPreview.Viewer1.Document.Pages.Count = 0 Then
            ' Reached when no ticked contact produced any pages.
            utlMsg.ShowErrorMessage(utlMsgBase.Reports.ErRptNothingtodo, "", "")
            Exit Sub
        End If

        Cursor.Current = Cursors.Default
        objfrmPrintPreview.Text = utlMsg.GetString(utlMsgBase.Reports.RptStatement, "", "", "")
        objfrmPrintPreview.Viewer1.Document.Printer.PrinterSettings.PrinterName = strStatementPrinter
        ' Copies stays at 1 because extra copies already exist as repeated pages in the document.
        objfrmPrintPreview.Viewer1.Document.Printer.DefaultPageSettings.PrinterSettings.Copies = 1

        If blnPreview Then
            ' In preview mode contacts are marked only when the viewer closes with
            ' DialogResult.Yes.
            If objfrmPrintPreview.ShowDialog() = DialogResult.Yes Then Me.MarkGeneratedAndPrinted()
        Else
            If objfrmPrintPreview.Viewer1.Document.Printer.PrinterSettings.IsValid Then
                Try
                    ' The second Print argument differs by interface language.
                    If prxLanguage.IsEnglish Then
                        objfrmPrintPreview.Viewer1.Print(False, True)
                    Else
                        objfrmPrintPreview.Viewer1.Print(False, False)
                    End If
                    ' Marking happens only if Print returns without throwing.
                    Me.MarkGeneratedAndPrinted()

                Catch ex As Drawing.Printing.InvalidPrinterException
                    utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
                    Me.OpenPreferences()
                End Try
            Else
                utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete, "", "")
                Me.OpenPreferences()
            End If
        End If

        End Using

    End Sub

    ''' <summary>
    ''' Each ticked row's contact gets the current time as its last statement date, shown in the
    ''' grid as a short date and saved through UpdateContact one contact at a time.
    ''' </summary>
    Private Sub MarkGeneratedAndPrinted()

        'for each checked row get the customer object, set the last statement date to now and save it

        For intRow As Integer = (Me.flxMain.Rows.Count - 1) To 1 Step -1
            If Me.flxMain.GetCellCheck(intRow, meCols.iSelected) = CheckEnum.Checked Then
                Dim intIndex As Integer = Me.mlstStatementQueue.FindIndex(Function(x) x.ContactID = CStr(Me.flxMain.Item(intRow, meCols.iContactNo)))
                Me.mlstStatementQueue(intIndex).LastReceivablesStatementDate = Now()
                Me.flxMain.Item(intRow, meCols.iLastPrintDate) = Now.ToString("d")
                mgrGXContacts.UpdateContact(Me.mlstStatementQueue.Item(intIndex))
            End If
        Next

    End Sub
#End Region

#Region "  Printing and Printer Assignment"

    Private Function GetStatement(ByVal objContact As clsGXContacts, ByVal intNumCopies As Integer, ByVal dteDateFrom As Date, ByVal dteDateTo As Date) As SectionDocument

        ' The include-paid-invoices checkbox is read at build time, so a change takes effect on
        ' the next print without a reload.
        Return utlStatements.GetDocument(objContact, intNumCopies, dteDateFrom, dteDateTo, Me.chkIncPaidInvoice.AEValue)

    End Function

#End Region

    ''' <summary>
    ''' After the reload, MapToGrid leaves every row unticked, so UpdateSelectedQueued empties
    ''' marlSelected and the status shows zero selected.
    ''' </summary>
    Public Sub ReloadGrid()

        Me.GetData()
        Me.MapToGrid()
        Me.UpdateSelectedQueued()

    End Sub

    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Runs on Load; in any non-English language these captions replace the designer text with
        ' French.
        If Not prxLanguage.IsEnglish Then
            Me.Text = "Relevés en attente d’impression"
            Me.lblHeader.agxText = "Relevés"
            Me.btnSelectAll.Text = "&Tout"
            Me.btnPreferences.Text = "&Préférences"
            Me.btnClose.Text = "&Fermer"
            Me.btnPreview.Text = "&Aperçu avant impression"

        End If

    End Sub

    ''' <summary>
    ''' Every date change reloads the grid, but GetData fetches new data only when the end date
    ''' differs.
    ''' </summary>
    Private Sub ctlDataRange_ValueChanged(sender As Object, e As EventArgs) Handles ctlDateRange.agxDatesChanged

        Me.ReloadGrid()

    End Sub

    Private Sub flxMain_agxCellCheckChanged(sender As Object, e As RowColEventArgs) Handles flxMain.agxCellCheckChanged

        ' Keeps marlSelected and the status label in step with each tick or untick.
        Me.UpdateSelectedQueued()

    End Sub

End Class
