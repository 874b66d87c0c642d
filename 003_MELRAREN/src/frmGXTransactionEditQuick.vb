' Shows an existing transaction so the user can view it or edit a limited set of its fields:
' reference, date, description, notes, cheque name/address/memo/print flag, and each detail line's
' description. ShowDialog stores the transaction ID and read-only flag and calls GetData before
' the form loads, so every Load step can read mobjTransaction and mdicDetails. Load then
' configures masks and panels, copies values into whichever panels are visible, fills the detail
' grid from the dictionary and totals it. Save commits the focused input, copies controls back
' through MapToObject, runs transaction warnings and then UpdateTransactionQuickEdit with the date
' loaded at open. Closing asks to save only when edits are pending and the form is not read-only.
Partial Friend Class frmGXTransactionEditQuick
    Inherits frmBase

#Region "Constants / Enums"
    ''' <summary>
    ''' Values are grid column indices; their order must match the tab-separated fields built in
    ''' GetAddRowString and the seven columns formatted in FormatGrid.
    ''' </summary>
    Enum menmCols
        TransactionDetailID
        DetailRowOrder
        Account
        Description
        Quantity
        Debit
        Credit
    End Enum

#End Region

#Region "Member Variables"
    Private mobjTransaction As clsGXTransactions
    ''' <summary>
    ''' Keyed by TransactionDetailID; each grid row carries that key in its first column so
    ''' MapToObject can find the detail behind the row.
    ''' </summary>
    Private mdicDetails As Generic.Dictionary(Of String, clsGXTransactionDetails)
    ''' <summary>
    ''' Captured in GetData before any edit and passed to UpdateTransactionQuickEdit, so the update
    ''' receives both the loaded date and the possibly changed one.
    ''' </summary>
    Private mdtmOrigTransactionDate As Date = glbConstants.cndtEmptyDate
    Private mstrTransactionID As String
    Private mstrInternalNotes As String
    Private mstrExternalNotes As String
    Private mblnReadOnly As Boolean
    ''' <summary>
    ''' True when the whole form is read-only or the transaction was entered with the "PR" screen;
    ''' the grid is then not editable.
    ''' </summary>
    Private mblnReadOnlyGrid As Boolean
    ''' <summary>
    ''' Set when ScreenEnteredWith is "PR"; shortens the reference mask to 10 characters and, in
    ''' edit mode, swaps the date and description editors for labels.
    ''' </summary>
    Private mblnPayCheque As Boolean
    ''' <summary>
    ''' Passed to HasReceiptImage; the view button opens it only when it is not empty.
    ''' </summary>
    Private mstrReceiptImagePath As String = String.Empty
    Private mobjDirty As New DirtyHelperNew
#End Region

#Region "Form Stuff"

    ''' <summary>
    ''' Callers must use this overload: GetData has to run before Load, since SetupContact and the
    ''' other Load steps dereference mobjTransaction and mdicDetails.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal strTransactionID As String, ByVal blnReadOnly As Boolean) As DialogResult
        mstrTransactionID = strTransactionID
        mblnReadOnly = blnReadOnly
        GetData()
        Return MyBase.ShowDialog()
    End Function

    Private Sub TransactionDetailEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: MaskSet needs mblnPayCheque from GetData, panel visibility must be set
        ' before MapToForm fills only visible panels, FormatGrid precedes FillGrid, and
        ' CalculateTotals reads the filled grid.
        AESetupBase(Me)
        utlForm.SetTabOnEnter(Me)
        ' The name/address text holds line breaks (MapToForm replaces vbCrLf for its label), so
        ' Enter is left to add new lines here instead of moving focus.
        utlForm.RemoveTabOnEnterSingle(txtNameAddress)
        mobjDirty.CreateEvents(Me)
        LoadToolTips()
        ' Runs before SetupForm, so in read-only mode the Cancel caption set by SetupForm replaces
        ' the one set here.
        SetGuiStrings()
        MaskSet()
        SetupForm()
        SetupPayCheque()
        SetupCheque()
        MapToForm()
        FormatGrid()
        FillGrid()
        CalculateTotals()
        AddHandlers()
        AESetupResize()
        ' Cleared last so values loaded by MapToForm and FillGrid do not count as user edits.
        mobjDirty.IsDirty = False
    End Sub


    ''' <summary>
    ''' Reference allows 10 characters for pay-cheque transactions and 20 otherwise; the date editor
    ''' is limited to the span of all fiscal years.
    ''' </summary>
    Private Sub MaskSet()
        If mblnPayCheque Then
            utlForm.FormatC1TextPlain(txtReference, 10)
        Else
            utlForm.FormatC1TextPlain(txtReference, 20)
        End If
        utlForm.FormatC1TextPlain(txtDescription, 50)
        txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
        txtNameAddress.MaxLength = 240
        txtMemo.agxMaxLength = 50
    End Sub

    Private Sub FormatGrid()
        If mblnReadOnlyGrid Then
            utlForm.FlxFmt(cflxMain, 7)
            cflxMain.ExtendLastCol = False
        Else
            utlForm.FlxFmtEditable(cflxMain, 7)
        End If


        ' The ID and row-order columns get no caption; they carry the key and sort order used by
        ' MapToObject and FillGrid.
        utlForm.FlxFmtCol(cflxMain, menmCols.TransactionDetailID, "", 80, False, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtColInteger(cflxMain, menmCols.DetailRowOrder, "", 80, False)
        utlForm.FlxFmtCol(cflxMain, menmCols.Account, utlMsg.GetString(-1771895245, "", "", ""), 223, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        If mblnReadOnlyGrid Then
            utlForm.FlxFmtCol(cflxMain, menmCols.Description, utlMsg.GetString(1224518652, "", "", ""), 220 + 2, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Else
            utlForm.FlxFmtColEditable(cflxMain, menmCols.Description, utlMsg.GetString(1224518652, "", "", ""), 220, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        End If
        utlForm.FlxFmtColQuantity(cflxMain, menmCols.Quantity, utlMsg.GetString(-471631055, "", "", ""), 100, True)
        utlForm.FlxFmtColCurrency(cflxMain, menmCols.Debit, utlMsg.GetString(-1708091084, "", "", ""), 100, True)
        utlForm.FlxFmtColCurrency(cflxMain, menmCols.Credit, utlMsg.GetString(1605015823, "", "", ""), 100, True)

    End Sub

    ''' <summary>
    ''' The read-only grid flag combines both sources: an editable form opened on a "PR" transaction
    ''' still gets a read-only grid.
    ''' </summary>
    Private Sub GetData()
        mobjTransaction = mgrGXTransactions.GetByKey(mstrTransactionID)
        mdtmOrigTransactionDate = mobjTransaction.TransactionDate
        mdicDetails = mgrGXTransactions.GetDetailsDictionaryForTransactionID(mstrTransactionID)
        mblnPayCheque = mobjTransaction.ScreenEnteredWith = "PR"
        mblnReadOnlyGrid = mblnReadOnly Or mblnPayCheque
        SetReceiptImage()
    End Sub

    Private Sub SetReceiptImage()
        If mgrGXTransactions.HasReceiptImage(mstrTransactionID, mstrReceiptImagePath) Then
            btnViewReceiptImage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only one header panel stays visible and is moved to the top-left corner; read-only mode also
    ''' hides Save and relabels Cancel.
    ''' </summary>
    Private Sub SetupForm()
        If Not (mgrGXPreferences.Settings.ShowNextTransactionNumber) Then
            txtAuditNumber.Visible = False
        End If

        SetupContact()

        If mblnReadOnly Then
            Text = utlMsg.GetString(-899837155, "", "", "")
            pnlReadOnly.Location = New System.Drawing.Point(0, 0)
            pnlReadWrite.Visible = False
            btnSave.Visible = False
            btnCancel.Text = utlMsg.GetString(-78056245, "", "", "")
        Else
            Text = utlMsg.GetString(-594027962, "", "", "")
            pnlReadWrite.Location = New System.Drawing.Point(0, 0)
            pnlReadOnly.Visible = False
        End If
    End Sub

    Private Sub SetupContact()
        ' Types W, P and B share one caption and D and R another; any other type keeps the
        ' designer text.
        Select Case mobjTransaction.TransactionType
            Case "W", "P", "B"
                lblContactLabel1.Text = utlMsg.GetString(421067530, "", "", "")
                lblContactLabel2.Text = utlMsg.GetString(421067530, "", "", "")
            Case "D", "R"
                lblContactLabel1.Text = utlMsg.GetString(-1617720646, "", "", "")
                lblContactLabel2.Text = utlMsg.GetString(-1617720646, "", "", "")
        End Select

        ' The name comes from the first detail, in dictionary order, that has a ContactID; failing
        ' that, from the transaction's PSA contact; with neither, all four contact labels are
        ' hidden.
        For Each objDetail As clsGXTransactionDetails In mdicDetails.Values
            With objDetail
                If .ContactID <> String.Empty Then
                    lblContact1.Text = .GetContact.ListName
                    lblContact2.Text = .GetContact.ListName
                    Exit Sub
                End If
            End With
        Next

        If mobjTransaction.PSAContactID <> String.Empty Then
            lblContact1.Text = mobjTransaction.GetPSAContact.ListName
            lblContact2.Text = mobjTransaction.GetPSAContact.ListName
        Else
            lblContactLabel1.Visible = False
            lblContactLabel2.Visible = False
            lblContact1.Visible = False
            lblContact2.Visible = False
        End If
    End Sub

    Private Sub SetupCheque()
        ' Cheque name/address panels appear only for W or B transactions when the ShowCheques
        ' preference is on; MapToForm and MapToObject touch cheque fields only while
        ' pnlNameAddress1 is visible.
        If (mobjTransaction.TransactionType = "W" Or mobjTransaction.TransactionType = "B") And mgrGXPreferences.Settings.ShowCheques = True Then
            pnlNameAddress1.Visible = True
            pnlNameAddress2.Visible = True
        Else
            pnlNameAddress1.Visible = False
            pnlNameAddress2.Visible = False
        End If
    End Sub

    Private Sub SetupPayCheque()
        ' The hidden editors still receive values in MapToForm because pnlReadWrite is visible, so
        ' MapToObject writes back the loaded date and description unchanged.
        If mblnPayCheque = True And mblnReadOnly = False Then
            txtTransactionDate.Visible = False
            txtDescription.Visible = False
            lblDateRWPanel.Visible = True
            lblDescriptionRWPanel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each panel is filled only when visible; the notes are copied into fields so the notes dialog
    ''' can edit them without touching the transaction until Save.
    ''' </summary>
    Private Sub MapToForm()

        txtAuditNumber.Text = "#" & mobjTransaction.AuditNumber

        If pnlReadWrite.Visible Then
            txtReference.Value = mobjTransaction.Reference
            txtTransactionDate.AEValue = mobjTransaction.TransactionDate
            txtDescription.Value = mobjTransaction.Description

            lblDateRWPanel.Text = Format(mobjTransaction.TransactionDate, "d")
            lblDescriptionRWPanel.Text = mobjTransaction.Description
        End If

        If pnlReadOnly.Visible Then
            lblReference.Text = mobjTransaction.Reference
            lblDate.Text = Format(mobjTransaction.TransactionDate, "d")
            lblDescription.Text = mobjTransaction.Description
        End If

        If pnlNameAddress1.Visible Then
            chkPrint.AEValue = mobjTransaction.PrintChecked
            txtNameAddress.Value = mobjTransaction.NameAndAddress
            txtMemo.agxText = mobjTransaction.Memo
        End If

        If pnlNameAddress2.Visible Then
            ' The label shows the address on one line, while the tooltip keeps the full multi-line
            ' text.
            lblNameAddress.Text = mobjTransaction.NameAndAddress.Replace(vbCrLf, " ")
            lblNameAddress.ToolTip = mobjTransaction.NameAndAddress
            lblMemo.Text = mobjTransaction.Memo
        End If

        mstrInternalNotes = mobjTransaction.InternalNotes
        mstrExternalNotes = mobjTransaction.ExternalNotes

    End Sub

    Private Sub MapToObject()

        ' A null editor value is saved as an empty string rather than passed to CStr.
        If txtReference.ValueIsDbNull Then
            mobjTransaction.Reference = String.Empty
        Else
            mobjTransaction.Reference = CStr(txtReference.Value)
        End If
        mobjTransaction.TransactionDate = txtTransactionDate.AEValue

        If txtDescription.ValueIsDbNull Then
            mobjTransaction.Description = String.Empty
        Else
            mobjTransaction.Description = CStr(txtDescription.Value)
        End If
        mobjTransaction.InternalNotes = mstrInternalNotes
        mobjTransaction.ExternalNotes = mstrExternalNotes

        Dim objFirstFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear
        ' Only P and R transactions are reclassified: a date on or before the end of the least
        ' recent fiscal year marks it an opening balance, and a date one day later clears the
        ' flag.
        If mobjTransaction.TransactionType = "P" Or mobjTransaction.TransactionType = "R" Then
            mobjTransaction.IsOpeningBalance = mobjTransaction.TransactionDate.Date <= objFirstFiscalYear.FiscalYearEnd
        End If

        ' Row 0 is the header. Every row key comes from FillGrid, so each lookup finds its detail;
        ' only Description is copied back and the other columns are display only.
        For intLoop As Integer = 1 To cflxMain.Rows.Count - 1
            Dim keyDetail As String = CStr(cflxMain(intLoop, menmCols.TransactionDetailID))
            Dim strDetailDescription As String = CStr(cflxMain(intLoop, menmCols.Description))
            With mdicDetails.Item(keyDetail)
                .Description = strDetailDescription
            End With
        Next

        If pnlNameAddress1.Visible = True Then
            ' Trimmed to 240 characters, the same limit as the text box MaxLength.
            mobjTransaction.NameAndAddress = utlCmn.TrimString(txtNameAddress.Text, 240)
            mobjTransaction.Memo = txtMemo.agxText
            mobjTransaction.PrintChecked = chkPrint.AEValue
        End If

    End Sub

    Private Sub FillGrid()
        ' Keeps only the header row before adding one row per detail.
        cflxMain.Rows.Count = 1

        For Each objDetail As clsGXTransactionDetails In mdicDetails.Values
            cflxMain.AddItem(GetAddRowString(objDetail))
        Next

        ' Dictionary order is not line order, so rows are sorted by DetailRowOrder after they are
        ' added.
        cflxMain.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, menmCols.DetailRowOrder)

        If Not mblnReadOnlyGrid Then
            If cflxMain.Rows.Count > 1 Then
                cflxMain.Select(1, menmCols.Description)
            End If
            ' Added only for an editable grid, where it keeps the cursor on the Description
            ' column.
            AddHandler cflxMain.EnterCell, AddressOf cflxMain_EnterCell
        End If
    End Sub

    Private Function GetAddRowString(ByRef obj As clsGXTransactionDetails) As String
        ' Quantity is shown positive when the detail sits in its account's default column and
        ' negated otherwise: an account defaulting to "D" with a credit detail of quantity 5 shows
        ' -5.
        Dim intSign As Integer
        Dim objAccount As clsGXAccounts = obj.GetAccount
        If objAccount.DefaultColumn = obj.Column Then
            intSign = 1
        Else
            intSign = -1
        End If

        Return obj.TransactionDetailID & vbTab & obj.DetailRowOrder & vbTab & objAccount.AccountString & vbTab &
               obj.Description & vbTab &
               obj.Quantity * intSign & vbTab &
               CStr(IIf(obj.Column = "D", obj.Amount, "")) & vbTab &
               CStr(IIf(obj.Column = "C", obj.Amount, ""))
    End Function

    ''' <summary>
    ''' Totals are summed from the grid cells built by FillGrid, not from the detail objects, and
    ''' shown with "N" formatting.
    ''' </summary>
    Private Sub CalculateTotals()
        Dim decDebitTotal As Decimal
        Dim decCreditTotal As Decimal
        For intLoop As Integer = 1 To cflxMain.Rows.Count - 1
            decDebitTotal += CDec(cflxMain(intLoop, menmCols.Debit))
            decCreditTotal += CDec(cflxMain(intLoop, menmCols.Credit))
        Next
        lblDebitTotal.Text = Format(decDebitTotal, "N")
        lblCreditTotal.Text = Format(decCreditTotal, "N")
    End Sub

    Private Sub btnEditNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNotes.Click
        Dim frm As frmTransactionNotes = New frmTransactionNotes

        ' "PS" transactions edit both internal and external notes; others use the overload without
        ' external notes.
        If mobjTransaction.ScreenEnteredWith = "PS" Then
            If Not frm.InitializeForm(mstrInternalNotes, mstrExternalNotes, "", mblnReadOnly) Then
                glbError.ShowError()
                Exit Sub
            End If
        Else
            If Not frm.InitializeForm(mstrInternalNotes, "", mblnReadOnly) Then
                glbError.ShowError()
                Exit Sub
            End If
        End If
        If frm.ShowDialog() = DialogResult.OK Then
            ' Both fields are replaced from the dialog on OK, including the external notes of a
            ' non-PS transaction, and the form becomes dirty.
            mstrInternalNotes = frm.InternalNotes
            mstrExternalNotes = frm.ExternalNotes
            mobjDirty.IsDirty = True
        End If
    End Sub

    Private Sub btnViewReceiptImage_Click(sender As Object, e As EventArgs) Handles btnViewReceiptImage.Click
        ' AndAlso skips the viewer entirely when no path was found; the error shows only when
        ' opening the image fails.
        If mstrReceiptImagePath <> String.Empty AndAlso Not utlGXLocal.ShowImageInWindows(mstrReceiptImagePath) Then
            glbError.ShowError()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save clears the dirty flag first, so the Closing handler does not prompt again.
        If Save() Then
            Me.Close()
        End If
    End Sub

    Private Sub cflxMain_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With at least one data row, entering the grid opens the cell editor at once.
        If cflxMain.Rows.Count <> 1 Then
            If cflxMain.Editor Is Nothing Then
                cflxMain.StartEditing()
            End If
        End If
    End Sub

    Private Sub cflxMain_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs)
        ' Return or Down on the last row and Up on the first row leave the grid; Tab always
        ' leaves, forward to Save or, with Shift, backward. Handled stops the grid's own move.
        Select Case e.KeyCode
            Case Keys.Return, Keys.Down
                If cflxMain.Row = cflxMain.Rows.Count - 1 Then
                    GridTab(True)
                    e.Handled = True
                End If
            Case Keys.Up
                If cflxMain.Row = 1 Then
                    GridTab(False)
                    e.Handled = True
                End If
            Case Keys.Tab
                If e.Shift = True Then
                    GridTab(False)
                Else
                    GridTab(True)
                End If
                e.Handled = True
        End Select
    End Sub

    Private Sub GridTab(ByVal bForward As Boolean)
        If bForward = True Then
            btnSave.Focus()
        Else
            ' Backward focus tries the print checkbox, then the header description, stopping at
            ' the first that can take focus; if neither can, focus stays.
            Dim bLoop As Boolean = True
            If bLoop = True Then
                If chkPrint.CanFocus Then
                    chkPrint.Focus()
                    Exit Sub
                End If
            End If
            If bLoop = True Then
                If txtDescription.CanFocus Then
                    txtDescription.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub cflxMain_EnterCell(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any other cell is redirected to Description; when that selection raises EnterCell again,
        ' the Else branch starts editing.
        If cflxMain.Col <> menmCols.Description Then
            cflxMain.Select(cflxMain.Row, menmCols.Description)
        Else
            cflxMain.StartEditing()
        End If
    End Sub

    Private Function Save() As Boolean
        ' Commits a value still being typed in the focused input before MapToObject reads the
        ' controls.
        If TypeOf (Me.ActiveControl) Is IAEInputControl Then
            If CType(Me.ActiveControl, IAEInputControl).agxCommitChange = False Then
                glbError.ShowError()
                Return False
            End If
        End If
        MapToObject()
        Dim lstDetails As New List(Of clsGXTransactionDetails)
        lstDetails.AddRange(mdicDetails.Values)
        ' A False result stops the save without showing glbError here.
        If mgrGXTransactions.TransactionWarnings(mobjTransaction, lstDetails, mobjTransaction.TransactionID, True) = False Then
            Return False
        End If
        ' On failure, focus moves to the reported field and detail row; on success the
        ' DialogResult of OK closes the modal form.
        If Not mgrGXTransactions.UpdateTransactionQuickEdit(mobjTransaction, lstDetails, mdtmOrigTransactionDate) Then
            glbError.ShowError()
            SetErrorFocus(glbError.ErrorRow)
            Return False
        Else
            mobjDirty.IsDirty = False
            DialogResult = DialogResult.OK
            Return True
        End If

    End Function

    Private Sub SetErrorFocus(Optional ByVal intDetailNumber As Integer = 0)
        Dim intCol As Integer = -1
        Try
            ' Three codes focus header editors; four others pick grid columns 2 to 5 (Account,
            ' Description, Quantity, Debit).
            Select Case glbError.ErrorField
                Case 768
                    txtReference.Focus()
                Case 763
                    txtTransactionDate.Focus()
                Case 769
                    txtDescription.Focus()
                Case 730
                    intCol = 2
                Case 732
                    intCol = 3
                Case 733
                    intCol = 4
                Case 735
                    intCol = 5
            End Select
            If intCol <> -1 Then
                ' Uses the reported row only when it is a data row: with 5 rows, row 3 is used and
                ' 0 or 7 fall back to row 1. Any exception while moving focus is ignored so the
                ' shown error stands.
                If intDetailNumber > 0 And intDetailNumber < cflxMain.Rows.Count Then
                    cflxMain.Row = intDetailNumber
                Else
                    cflxMain.Row = 1
                End If
                cflxMain.Col = intCol
                cflxMain.Focus()
                cflxMain.StartEditing()
            End If
        Catch
        End Try
    End Sub

    Private Sub TransactionDetailEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If mobjDirty.IsDirty And mblnReadOnly = False Then
            Me.BringToFront()
            ' Cancel keeps the form open, Yes saves and keeps it open if saving fails, and any
            ' other answer closes without saving.
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                        Exit Sub
                    End If
            End Select
        End If
    End Sub

    Private Sub AddHandlers()
        AddHandler cflxMain.KeyDownEdit, AddressOf cflxMain_KeyDownEdit
        AddHandler cflxMain.Enter, AddressOf cflxMain_Enter
    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler cflxMain.KeyDownEdit, AddressOf cflxMain_KeyDownEdit
        RemoveHandler cflxMain.Enter, AddressOf cflxMain_Enter
    End Sub

    Private Sub LoadToolTips()
        stpTips.Images.Add("imgImage", My.Resources.imgImage)
    End Sub

    Private Sub SetGuiStrings()

        chkPrint.Text = utlMsg.GetString(-649848368, "", "", "")
        lblPrintChequeForLabel.Text = utlMsg.GetStringAddColon(1099932059, "")
        lblDateLabel1.Text = utlMsg.GetStringAddColon(1482860233, "")
        lblDateLabel2.Text = utlMsg.GetStringAddColon(1482860233, "")
        lblReferenceLabel1.Text = utlMsg.GetStringAddColon(-346481518, "")
        lblReferenceLabel2.Text = utlMsg.GetStringAddColon(-346481518, "")
        lblDescriptionLabel1.Text = utlMsg.GetStringAddColon(-1203825117, "")
        lblDescriptionLabel2.Text = utlMsg.GetStringAddColon(-1203825117, "")
        lblMemoLabel1.Text = utlMsg.GetString(-208294937, "", "", "")
        lblMemoLabel2.Text = utlMsg.GetString(-208294937, "", "", "")
        lblTotals.Text = utlMsg.GetStringAddColon(2141405732, "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

        stpTips.SetToolTip(btnEditNotes, utlMsg.GetString(1269785179, "", "", ""))
        stpTips.SetToolTip(btnViewReceiptImage, utlMsg.GetString(-903637544, "", "", ""))
    End Sub

#End Region


    ''' <summary>
    ''' Limits the in-cell description editor to 50 characters, matching the header description
    ''' mask; the editor is cast to TextBox.
    ''' </summary>
    Private Sub cflxMain_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.SetupEditor
        Dim ctlEdit As Control = cflxMain.Editor
        Select Case e.Col
            Case menmCols.Description
                CType(ctlEdit, TextBox).MaxLength = 50
        End Select
    End Sub


    Private Sub chkPrint_AEModified(sender As Object, e As EventArgs) Handles chkPrint.AEModified
        ' Unchecking Print disables and greys the name/address box, memo and contact-select
        ' button; checking restores them.
        If chkPrint.Checked = False Then
            txtNameAddress.Enabled = False
            txtNameAddress.BackColor = Color.Gainsboro
            txtMemo.agxEnabled = False
            txtMemo.BackColor = Color.Gainsboro
            btnNameAddressSelect.Enabled = False
        Else
            txtNameAddress.Enabled = True
            txtNameAddress.BackColor = Color.White
            txtMemo.agxEnabled = True
            txtMemo.BackColor = Color.White
            btnNameAddressSelect.Enabled = True
        End If
    End Sub

    Private Sub btnNameAddressSelect_Click(sender As Object, e As EventArgs) Handles btnNameAddressSelect.Click

        Cursor.Current = Cursors.WaitCursor
        Dim frm As frmContactSelect = New frmContactSelect
        ' Only supplier contacts are offered; the chosen contact's ShipTo text replaces the
        ' name/address.
        If frm.ShowDialog(mgrGXStatic.genmContactType.Supplier) = DialogResult.OK Then
            UpdateNameAddress(frm.Contact)
        End If
    End Sub

    Private Sub UpdateNameAddress(ByRef obj As clsGXContacts)
        ' A Nothing contact clears the box.
        If obj Is Nothing Then
            txtNameAddress.Value = String.Empty
        Else
            txtNameAddress.Value = obj.ShipTo
        End If
    End Sub


End Class
