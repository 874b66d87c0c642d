Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports GrapeCity.ActiveReports.Document

''' <summary>
''' Remittance screen for one tax type. InitializeForm must run before the form is shown, because
''' the tax manager and tax type it sets are read from Load onwards.
''' </summary>
Friend Class frmTransactionsProcessTax : Inherits frmBase
    Private WithEvents mobjDirtyHelper As New DirtyHelperNew
    Private mobjTaxRemit As mgrTaxRemit
    Private mintTaxType As mgrGXStatic.genmTaxRemittanceType
    ''' <summary>
    ''' Date of the last remittance in the current fiscal year. With no remittance, it is set to the
    ''' day before the fiscal year begins, so GetResults starts from the fiscal year begin.
    ''' </summary>
    Private mdtmLastRemitDate As Date
    ''' <summary>
    ''' Earliest cutoff date the user may pick. It is also the lower bound of the date editor's
    ''' range.
    ''' </summary>
    Private mdtmFirstAllowed As Date
    Private mstrInternalNotes As String
    ''' <summary>
    ''' While True, GetResults suppresses its error dialogs. It is set around SetDefaults and
    ''' ResetForm so that programmatic date changes do not show errors.
    ''' </summary>
    Private mblnIgnoreNoData As Boolean

#Region "Form Handling"
    ''' <summary>
    ''' Always returns True; no path here reports failure.
    ''' </summary>
    Public Function InitializeForm(
        ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) _
        As Boolean

        ' ___________________________________________________________
        ' Purpose: Sets up this form for the given tax type

        ' Setup the data objects and load it
        mobjTaxRemit = New mgrTaxRemit(intTaxType, "")
        ' This must be set before InitializeCommon, since SetCaptions and SetDefaults both read
        ' the tax type.
        mintTaxType = intTaxType

        ' Setup form controls and misc information
        Call InitializeCommon()

        ' All done
        InitializeForm = True

    End Function

    Private Sub InitializeCommon()
        ' ___________________________________________________________
        ' Purpose: This routine performs common initialization functions

        ' Setup inherited form
        AESetupBase(Me)

        ' Tab to next control when Enter key is hit (standard VB functionality)
        utlForm.SetTabOnEnter(Me)

        ' Enable key preview for handling of ESC key pressed
        Me.KeyPreview = True

        ' Set Flag
        mblnIgnoreNoData = True

        ' Setup form controls
        Call SetCaptions()
        Call SetControls()

        ' Fill the form with default data
        Call SetDefaults()

        ' Clear Flag
        mblnIgnoreNoData = False

        ' Set form to be unchanged
        mobjDirtyHelper.CreateEvents(Me)
        ' txtAuditNumber's text is rewritten by AuditNumberRefresh rather than by the user, so it
        ' is excluded from dirty tracking.
        mobjDirtyHelper.RemoveEvent(Me.txtAuditNumber)
        ' Cleared after the events are wired, so filling defaults does not leave the form dirty.
        mobjDirtyHelper.IsDirty = (False)

        ' Setup on resize so that it automatically
        ' triggers the Me.Form_Resize routine
        Call AESetupResize()

    End Sub

    Private Sub SetControls()
        ' ___________________________________________________________
        ' Purpose: This routine sets any global settings in this form

        Me.flxReport.agxInitializeGrid()

    End Sub

    Private Sub SetDefaults()
        ' ___________________________________________________________
        ' Purpose: This routine preloads fields with default values

        ' Set last remit and first allowed date
        Dim dtmNoDate As New Date
        Dim intLastRemitNum As Integer
        intLastRemitNum = mgrGXTaxRemittances.GetLastRemitNumberCurrentFiscal(mintTaxType)
        mdtmLastRemitDate = mgrGXTaxRemittances.GetLastRemitDateCurrentFiscal(mintTaxType)
        ' A default Date or a zero number both mean there is no remittance yet this fiscal year.
        If mdtmLastRemitDate = dtmNoDate Or intLastRemitNum = 0 Then
            ' No remittance for this Fiscal Year
            Dim dtmFiscalBegin As Date = (mgrGXFiscalYears.GetCurrentFiscalYear).FiscalYearBegin
            mdtmFirstAllowed = dtmFiscalBegin
            ' The day before the fiscal year begins, so the AddDays(1) in GetResults lands on the
            ' fiscal year begin.
            mdtmLastRemitDate = dtmFiscalBegin.AddDays(-1)
            Me.lblLastRemitNumber.Text = String.Empty
            Me.lblLastRemitDate.Text = String.Empty
        Else
            ' Remittance within this Fiscal Year
            Dim dtmFiscalEnd As Date = (mgrGXFiscalYears.GetCurrentFiscalYear).FiscalYearEnd
            ' If the last remittance was on the fiscal year end, the next day would fall past the
            ' range maximum (FiscalYearEnd). Pinning it to the end keeps the range minimum at or
            ' below the maximum.
            If mdtmLastRemitDate = dtmFiscalEnd Then
                mdtmFirstAllowed = dtmFiscalEnd
            Else
                mdtmFirstAllowed = mdtmLastRemitDate.AddDays(1)
            End If
            Me.lblLastRemitNumber.Text = intLastRemitNum.ToString
            Me.lblLastRemitDate.Text = mdtmLastRemitDate.ToShortDateString
        End If

        ' Set date range
        Me.txtCutoffDate.AESetup(New GARDENIA.AEDateRange(mdtmFirstAllowed, (mgrGXFiscalYears.GetCurrentFiscalYear).FiscalYearEnd), mdtmFirstAllowed)
        ' The help text shows the same bounds that AESetup applies to the editor.
        Me.txtCutoffDate.AEHelpMessage = utlMsg.GetString(1133710617, _
                                                          Format(mdtmFirstAllowed, "d"), _
                                                          Format((mgrGXFiscalYears.GetCurrentFiscalYear).FiscalYearEnd, "d"), _
                                                          "")

    End Sub

    Private Sub ResetForm()

        ' Set an ignore flag
        mblnIgnoreNoData = True

        ' Clear the internal notes for the next remittance
        mstrInternalNotes = String.Empty

        ' Fill the form with default data
        Call SetDefaults()
        ' SetDefaults only resets the date, so results are recomputed here under the ignore flag.
        Call GetResults()

        ' Clear Flag
        mblnIgnoreNoData = False

        ' Set form to be unchanged
        mobjDirtyHelper.IsDirty = (False)

    End Sub

    Private Sub SetCaptions()
        ' ____________________________________________________________________
        ' Purpose: This routine sets the dialog captions

        ' Set Form Caption
        Me.Text = utlMsg.GetString(-1801775196, mgrGXBusinessInformation.GetTaxName(mintTaxType), "", "") & " (" &
                  mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearString & ")"

        ' Set Command Button Captions
        btnCancel.Text = utlMsg.GetString(1592825022, "", "", "")
        btnPrintReport.Text = utlMsg.GetString(-1471872610, mgrGXBusinessInformation.GetTaxName(mintTaxType), "", "")
        btnRecord.Text = utlMsg.GetString(-1517763810, mgrGXBusinessInformation.GetTaxName(mintTaxType), "", "")

        ' Set Label Captions
        lblChargeToLabel.Text = utlMsg.GetString(-121575825, "", "", "")
        lblCutoffDate.Text = utlMsg.GetString(-571535837, mgrGXBusinessInformation.GetTaxName(mintTaxType), "", "")
        lblHeaderLast.Text = utlMsg.GetString(534614081, "", "", "")
        lblHeaderNew.Text = utlMsg.GetString(-2111065517, "", "", "")
        lblLastRemitDateLabel.Text = utlMsg.GetString(-798361229, "", "", "")
        lblLastRemitNumLabel.Text = utlMsg.GetString(1743802089, "", "", "")
        lblNetLabel.Text = utlMsg.GetStringAddColon(-901336647, "")

        ' Set Tooltips Captions
        Me.stpTips.SetToolTip(Me.btnInternalNotes, utlMsg.GetString(1269785179, "", "", ""))

        ' Set Tab titles
        Me.tbpRemittanceInformation.Text = utlMsg.GetString(1967303723, "", "", "")
        tbpReportPreview.Text = utlMsg.GetString(-1785593299, "", "", "")

        ' Set Tax dependent labels
        If mintTaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
            Me.lblSalesLabel.Text = utlMsg.GetStringAddColon(-133867882, "")
            Me.lblPaidLabel.Text = utlMsg.GetStringAddColon(2087187304, mgrGXBusinessInformation.GetTaxName(mintTaxType))
            Me.lblCollectedLabel.Text = utlMsg.GetStringAddColon(712423945, mgrGXBusinessInformation.GetTaxName(mintTaxType))
        Else
            Me.lblSalesLabel.Text = utlMsg.GetStringAddColon(34404141, "")
            Me.lblPaidLabel.Text = utlMsg.GetStringAddColon(2087186961, mgrGXBusinessInformation.GetTaxName(mintTaxType))
            Me.lblCollectedLabel.Text = utlMsg.GetStringAddColon(826476924, mgrGXBusinessInformation.GetTaxName(mintTaxType))
        End If


    End Sub

    Private Sub btnCancel_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnCancel.Click

        ' ___________________________________________________________
        ' Purpose: This routine cancels the form

        Me.Close()

    End Sub

    Private Sub btnInternalNotes_Click(
        ByVal sender As Object,
        ByVal e As System.EventArgs) _
        Handles btnInternalNotes.Click

        ' ___________________________________________________________
        ' Purpose: This routine opens a form to enter notes.
        RemoveHandler Me.btnCancel.Click, AddressOf btnCancel_Click

        ' Create a new form
        Dim frmNotes As New frmTransactionNotes

        ' Must pass information to the notes form (i.e. the value it needs may be different
        ' dependingo on what form it is being called from)
        If Not frmNotes.InitializeForm(mstrInternalNotes, "", False) Then
            Call glbError.ShowError()
            frmNotes.Dispose()
            AddHandler Me.btnCancel.Click, AddressOf btnCancel_Click
            Exit Sub
        Else
            ' The user may make changes to the data, but most escape by
            ' pressing the Clear or Cancel buttons. Thus, before saving
            ' data, we need to check which method was used to close
            ' the form.

            If frmNotes.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The user requested that the form be accepted
                ' so save the data

                mstrInternalNotes = frmNotes.InternalNotes
            End If
        End If

        ' All done
        frmNotes.Dispose()
        AddHandler Me.btnCancel.Click, AddressOf btnCancel_Click
    End Sub

    Public Overrides Function AEGetHelpParam() As String
        ' Tax types other than GST and PST get an empty help parameter.
        AEGetHelpParam = String.Empty
        If mintTaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
            AEGetHelpParam = "GSTReturn"
        ElseIf mintTaxType = mgrGXStatic.genmTaxRemittanceType.PST Then
            AEGetHelpParam = "PSTReturn"
        End If
    End Function

    Private Sub frmTransactionsProcessTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '________________________________________________________________________________
        ' Purpose:  This routine detects when the hotkeys are pressed and executes
        '           the appropriate method as requested by the users.

        If e.Alt And e.KeyCode = Keys.N Then
            'openInternalNotes
            Me.btnInternalNotes.PerformClick()
            ' This stops Alt+N from also reaching the focused control.
            e.SuppressKeyPress = True
        End If

    End Sub
#End Region

#Region "Processing and Report"
    Private Sub txtCutoffDate_AEModified(sender As Object, e As EventArgs) Handles txtCutoffDate.AEModified
        ' ____________________________________________________________________
        ' Purpose: This routine retrieves the amounts 

        GetResults()

    End Sub

    Private Sub GetResults()
        ' ____________________________________________________________________
        ' Purpose: This routine retrieves the amounts for total sales and 
        '          collected and updates the screen

        'Clear values first
        Call ClearResults()

        ' An empty cutoff leaves the results cleared with no message.
        If txtCutoffDate.AEValue = glbConstants.cndtEmptyDate Then
            ' Nothing to do.
            Exit Sub
        Else
            If mobjTaxRemit.ValidateDate(txtCutoffDate.AEValue) = False Then
                If Not mblnIgnoreNoData Then
                    ' Display error
                    Call glbError.ShowError()
                End If
            Else
                ' Get Tax Information
                ' Start one beyond the last remittance or the cutoff date if earlier
                mobjTaxRemit.Params.StartDate = New Date(Math.Min(mdtmLastRemitDate.AddDays(1).Ticks, txtCutoffDate.AEValue.Ticks))
                mobjTaxRemit.Params.EndDate = txtCutoffDate.AEValue

                If mobjTaxRemit.ProcessTaxData = False Then
                    ' No control files and / or concept errors
                    If Not mblnIgnoreNoData AndAlso txtCutoffDate.AEValue <> mdtmFirstAllowed Then
                        ' Display error
                        Call glbError.ShowError()
                    End If
                Else
                    ' Display results
                    Call SetResults()
                End If
            End If
        End If

    End Sub

    Private Sub ClearResults()
        ' ____________________________________________________________________
        ' Purpose: This routine clears totals from form

        ' Clear values
        Me.lblSalesTotal.Text = String.Empty
        Me.lblPaidTotal.Text = String.Empty
        Me.lblCollectedTotal.Text = String.Empty
        Me.lblNetTotal.Text = String.Empty
        Me.lblMessage.Text = String.Empty
        Me.bizContact.AEClear()

        ' Change the verbage for the Cancel button given there are no results
        Me.bizContact.Enabled = False
        Me.btnPrintReport.Enabled = False
        Me.btnRecord.Enabled = False
        ' With no results, Cancel uses this caption. EnableRecord switches it once a contact is
        ' chosen.
        Me.btnCancel.Text = utlMsg.GetString(-78056245, "", "", "")

    End Sub

    Private Sub SetResults()
        ' ____________________________________________________________________
        ' Purpose: This routine updates the screen with the new results

        ' Display values
        Me.lblSalesTotal.Text = mobjTaxRemit.Params.Sales.ToString("c")
        Me.lblPaidTotal.Text = mobjTaxRemit.Params.Paid.ToString("c")
        Me.lblCollectedTotal.Text = mobjTaxRemit.Params.Collected.ToString("c")
        Me.lblNetTotal.Text = mobjTaxRemit.Params.Net.ToString("c")

        ' A negative net is an amount due back. The message shows it negated, so a Net of -125.00
        ' displays as 125.00. The picker switches to customers and is preloaded with
        ' RecdContactID.
        If mobjTaxRemit.Params.Net < 0 Then
            ' Display we have a negative balance
            Me.lblMessage.Text = utlMsg.GetString(877169235, String.Empty, Format(-mobjTaxRemit.Params.Net, "C"), "")
            Me.bizContact.AESetup(mgrGXStatic.genmContactType.Customer, False)
            Me.bizContact.AEValue = mobjTaxRemit.Params.RecdContactID

        Else
            ' Display Standard message
            Me.lblMessage.Text = utlMsg.GetString(-1574150720, _
                                                  mobjTaxRemit.TaxName, _
                                                  Format(mobjTaxRemit.Params.Net, "C"), _
                                                  "")
            ' A zero or positive net is owed, so the contact is picked from suppliers and
            ' preloaded with PaidContactID.
            Me.bizContact.AESetup(mgrGXStatic.genmContactType.Supplier, False)
            Me.bizContact.AEValue = mobjTaxRemit.Params.PaidContactID
        End If
        Me.bizContact.Enabled = True
        Me.btnPrintReport.Enabled = True

        EnableRecord()

    End Sub

    Private Sub bizContact_AEModified(sender As Object, e As EventArgs) Handles bizContact.AEModified

        EnableRecord()

    End Sub

    Private Sub EnableRecord()

        ' Record stays enabled with no contact chosen; SaveData then opens the picker instead of
        ' recording. Only the Cancel caption depends on the contact.
        If bizContact.AEValue <> String.Empty Then
            Me.btnRecord.Enabled = True
            Me.btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        Else
            Me.btnRecord.Enabled = True
            Me.btnCancel.Text = utlMsg.GetString(-78056245, "", "", "")
        End If

    End Sub

    Private Sub tabMain_SelectedPageChanging(sender As Object, e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles tabMain.SelectedPageChanging

        ' ______________________________________________________________
        ' Purpose:  This routine fills the report grid prior to loading it

        If e.Page Is tbpReportPreview Then
            ' Cancelling the page change keeps the user on the information tab when the report
            ' data cannot be produced.
            If Not FillGridReport() Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Function FillGridReport() As Boolean
        ' _______________________________________________________________
        ' Purpose:  This routine fills the grid with the report data.
        '           If no data, the grid remains emtpy

        If Not mobjTaxRemit.ProcessTaxData Then
            ' Display error
            Call glbError.ShowError()
        Else
            ' Tax allowed for report

            ' Setup for screen
            Call Me.flxReport.agxRedrawOff()

            ' Setup for screen refresh
            Call Me.flxReport.agxReset()

            ' Grid reports and then clear our global array of transactions to report on
            ' Report can be filled and returns false if no tras meet report criteria
            ' Setup columns

            Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 0, True)
            Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 10, True)
            Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 10, True)

            Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 40, True)
            Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 10, True)
            Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 10, True)
            Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 10, True)

            ' Add title and headers
            Me.flxReport.agxAddRowTitle(utlMsg.GetString(4759456, mobjTaxRemit.TaxName, "", ""))
            ' The first header labels column 0, which holds the audit number that flxReport_Click
            ' reads back with CInt.
            Me.flxReport.agxAddRowHeader("AUDITNUMBER" _
                                            & "," & utlMsg.GetString(1482860233, "", "", "") _
                                            & "," & utlMsg.GetString(-346481518, "", "", "") _
                                            & "," & utlMsg.GetString(-1203825117, "", "", "") _
                                            & "," & utlMsg.GetString(790400775, "", "", "") _
                                            & "," & utlMsg.GetString(-1068769747, mobjTaxRemit.TaxName, "", "") _
                                            & "," & utlMsg.GetString(1094150380, mobjTaxRemit.TaxName, "", ""))

            ' Add the data
            For Each objRow In mobjTaxRemit.ReportData

                Me.flxReport.agxAddRow()

                ' This must stay an integer-convertible value, because ViewTransaction receives
                ' CInt of this cell.
                Me.flxReport.Item(Me.flxReport.agxLastRow, 0) = objRow.AuditNumber
                Me.flxReport.Item(Me.flxReport.agxLastRow, 1) = objRow.TransactionDate.ToString("d")
                Me.flxReport.Item(Me.flxReport.agxLastRow, 2) = objRow.Reference
                Me.flxReport.Item(Me.flxReport.agxLastRow, 3) = objRow.Description
                Me.flxReport.Item(Me.flxReport.agxLastRow, 4) = objRow.ReportSalesAndRevenue.ToString("c")
                Me.flxReport.Item(Me.flxReport.agxLastRow, 5) = objRow.ReportInputTaxCredit.ToString("c")
                Me.flxReport.Item(Me.flxReport.agxLastRow, 6) = objRow.ReportTaxCollected.ToString("c")

            Next

            ' Add the totals from the screen
            Me.flxReport.agxAddRow()
            Me.flxReport.agxSetCellBold(Me.flxReport.agxLastRow, 3)
            Me.flxReport.agxSetCellBold(Me.flxReport.agxLastRow, 4)
            Me.flxReport.agxSetCellBold(Me.flxReport.agxLastRow, 5)
            Me.flxReport.agxSetCellBold(Me.flxReport.agxLastRow, 6)
            Me.flxReport.Item(Me.flxReport.agxLastRow, 3) = utlMsg.GetStringAddColon(395890783, "")
            Me.flxReport.Item(Me.flxReport.agxLastRow, 4) = mobjTaxRemit.Params.Sales.ToString("c")
            Me.flxReport.Item(Me.flxReport.agxLastRow, 5) = mobjTaxRemit.Params.Paid.ToString("c")
            Me.flxReport.Item(Me.flxReport.agxLastRow, 6) = mobjTaxRemit.Params.Collected.ToString("c")

            ' Redraw
            Call Me.flxReport.agxRedrawOn()

            FillGridReport = True

        End If

    End Function

    Private Sub btnPrintReport_Click(sender As Object, e As EventArgs) Handles btnPrintReport.Click
        ' ___________________________________________________________
        ' Purpose: This routine executes the report

        ' Setup screen (notice no error message is returned if there is no data)
        Dim objReport As SectionDocument = New SectionDocument
        objReport = mobjTaxRemit.GetTaxReport
        If objReport.Pages.Count > 0 Then
            ' Report generated
            Using objViewer As New frmReportViewer
                objViewer.Text = utlMsg.GetString(4759456, mobjTaxRemit.TaxName, "", "")
                objViewer.Viewer1.Document = objReport
                objViewer.ShowDialog()
            End Using
        End If

    End Sub

    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnRecord.Click

        If Me.SaveData = True Then
            ' This returns to the information tab because ResetForm has already recomputed the
            ' results for the new last remittance.
            Me.tabMain.SelectedTabPageIndex = 0
        End If

    End Sub

    Private Function SaveData() As Boolean
        ' ___________________________________________________________
        ' Purpose: This routine records the tax return

        If bizContact.AEValue = String.Empty Then
            ' An empty contact opens the picker and returns False, so nothing is recorded.
            Me.bizContact.AEShowPicker()
        ElseIf utlMsg.ShowConfirmation(1175252238, mobjTaxRemit.TaxName, "", "") = System.Windows.Forms.DialogResult.No Then
        Else
            ' A No at the confirmation also falls through with SaveData False.
            If mobjTaxRemit.RecordReturn(bizContact.AEValue, Me.mstrInternalNotes) = False Then
                ' Saving failed (something went wrong!)
                Call glbError.ShowError()

            Else

                ' Clear the form (alredy done if you cancel, however, it avoids a duplicate record
                ' due to clicking cancel)
                Call Me.ResetForm()

                SaveData = True
            End If
        End If

    End Function

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' ______________________________________________________________________
        ' Purporse: Traps closing event

        Dim intAnswer As Windows.Forms.DialogResult

        ' Determine if form is clean and ok to unload
        ' The btnRecord.Enabled = True requirement, takes care of situations where
        ' a form is dirty, but the user cannot click the save button, because
        ' no data has been entered. This is probably better implemented
        ' by changes to the dirty checking methods

        If mobjDirtyHelper.IsDirty And btnRecord.Enabled Then

            ' Try and ensure user sees the prompt
            Me.BringToFront()
            ' The prompt is shown only when the form is dirty and Record is enabled.
            intAnswer = utlMsg.ShowSaveConfirmation

            Select Case intAnswer

                Case Windows.Forms.DialogResult.Cancel
                    ' Cancel form closing
                    e.Cancel = True

                Case Windows.Forms.DialogResult.Yes
                    ' Save the form, cancel form close on error

                    ' Save the data and return after form close
                    If Not SaveData() Then
                        e.Cancel = True
                        Exit Sub
                    End If

                Case Windows.Forms.DialogResult.No
                    ' No save required
                    '   (do nothing and let it close)

            End Select
        End If

    End Sub

    Private Sub flxReport_MouseMove(sender As Object, e As MouseEventArgs) Handles flxReport.MouseMove

        ' Mosue into Cell. If it is on a "transaction" cell change to a hand
        If Me.flxReport.MouseCol > 0 And Me.flxReport.MouseRow > 1 Then
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Hand
        Else
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        End If

    End Sub

    Private Sub flxReport_Click(sender As Object, e As EventArgs) Handles flxReport.Click

        ' Process a click on a transaction number
        If Me.flxReport.MouseCol > 0 And Me.flxReport.MouseRow > 1 Then
            ' Has a row so a "transaction"..if Mouse Col = 0 then not a transaction.
            Me.ViewTransaction(CInt(Me.flxReport(Me.flxReport.MouseRow, 0)))
        End If

    End Sub

    Private Sub ViewTransaction(ByVal intAuditNumber As Integer)
        ' _______________________________________________________________
        ' Purpose:  This routine opens the report form showing the specific transaction chosen

        Dim frmReportDialog As New frmTransactionRptDlg

        ' Set the cursor as appropriate
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Update report
        Call frmReportDialog.ShowReportQuiet(intAuditNumber, True)

        ' Set the cursor as back to normal
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Show form if no user input errors (returns false if no data condition)
        If frmReportDialog.ReportViewer.HasContent Then
            frmReportDialog.ReportViewer.Show()
        End If

    End Sub

#End Region

#Region "Audit Number"
    ''' <summary>
    ''' The audit number is shown only when the preference is on. The observer handler is attached
    ''' only in that case.
    ''' </summary>
    Private Sub AuditNumber_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Get the current Audit Number field if specified in the preferences
        If mgrGXPreferences.Settings.ShowNextTransactionNumber = False Then
            Me.txtAuditNumber.Visible = False
        Else
            ' The observer outlives this form. Its event holds a reference to the form until
            ' AuditNumber_Form_Closing removes the handler.
            AddHandler mgrGXObserver.GetObserver().Refresh, AddressOf AuditNumberRefresh
            ' This is called once directly, with no sender or args, to show the number before the
            ' first observer refresh.
            Call AuditNumberRefresh(Nothing, Nothing)
        End If

    End Sub

    Public Sub AuditNumberRefresh(Sender As Object, Args As ObserverEventArgs)
        ' _______________________________________________________________
        ' Purpose:  This routine displays the next audit number (if possible)

        Me.txtAuditNumber.Text = "#" & mgrGXTransactions.GetNextAuditNumber

    End Sub

    Private Sub AuditNumber_Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing


        ' Release the observer
        If Not e.Cancel AndAlso Me.txtAuditNumber.Visible Then
            ' The removal is guarded by Visible, matching the condition under which the handler
            ' was added in Load, and is skipped when the close is cancelled.
            RemoveHandler mgrGXObserver.GetObserver().Refresh, AddressOf AuditNumberRefresh
        End If

    End Sub


#End Region
End Class
