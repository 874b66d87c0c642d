Imports System.ComponentModel
Imports GARDENIA
Imports DevExpress.XtraTab
Imports GrapeCity.ActiveReports.Document

Friend Class frmPayrollRemit
    Implements IAEForm

#Region "Member Variables"

    Private mobjRemit As clsGXPayrollRemittances
    Private mobjRemitResult As clsRemittanceResult
    Private mlstWCBPayCheques As ICollection(Of clsGXPayCheques)
    Private mdicWCBYTD As New Dictionary(Of String, Decimal)
    Private mstrInternalNotes As String = String.Empty
    Private mdecTotalRemit As Decimal = Decimal.Zero
    ''' <summary>
    ''' Captured when the form is constructed. The caption functions read
    ''' mgrGXPayrollSettings.Settings directly.
    ''' </summary>
    Private mobjSettings As clsGXPayrollSettings = mgrGXPayrollSettings.Settings
    Private mlstCRAPeriods As List(Of AEListItemString)
    Private mlstQuebecPeriods As List(Of AEListItemString)
    Private mlstWCBPeriods As List(Of AEListItemString)
    Private mdicTagPeriods As New Dictionary(Of String, List(Of AEListItemString))
    ''' <summary>
    ''' Keyed by button instance, so the shared handler can map sender back to its tag ID.
    ''' </summary>
    Private mdicTagNames As New Dictionary(Of RadioButton, String)
    Private mintRemitType As mgrGXStatic.genmPayrollRemittanceType
    Private mstrReportTitle As String
    Private mstrRemitName As String
    Private mstrRemitTag As String
    Private mstrRemitHeader As String
    Private mstrRemitContactID As String
    Private mobjRemitPeriod As clsGXRemitPeriod
    ''' <summary>
    ''' Points at one of the per-type lists above, not a copy.
    ''' </summary>
    Private mlstRemitPeriods As List(Of AEListItemString)
    Private mdocLastReport As SectionDocument
    Private mblnRemitIsGenerated As Boolean
    Private mblnReportIsGenerated As Boolean

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " IAEForm "
#Region "Setup Form"

    ''' <summary>
    ''' Returns False with the error left in glbError when setup fails or throws.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            'Initialize the flex grid
            Me.flxReport.agxSetOriginalSize()

            'constant form setup
            AESetupBase(Me)

            'Setup all remit types
            If Not SetupRemitTypes() Then
                glbError.SetError(utlMsgBase.Payroll.RemittancesHaveBeenTurnedOff, "", "", "")
                Return False
            End If

            'Document the GUI strings loaded at run time
            SetGUIStrings()

            'Setup all the controls
            SetControls()

        Catch ex As System.Exception
            glbError.SetError(ex, utlMsgBase.Exceptions.InitializeForm, Me.Name, "", "")
            Return False
        End Try

        Return True
    End Function

    Private Sub frmPayrollRemit_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        'When the form is shown set the focus to the remit type
        'This ensures that the remits label is shown at the proper time so we
        'can get its location.
        Me.SetFirstFocus()
    End Sub


    ''' <summary>
    ''' Runs from Shown rather than Load because Control.Visible reports False for every child until
    ''' the form itself is on screen, so no button would qualify earlier. Checking a button raises
    ''' CheckedChanged, which loads that type's periods and contact. Only radio buttons are ever
    ''' added to flwOptions, so the cast holds. If none is visible, nothing is checked.
    ''' </summary>
    Private Sub SetFirstFocus()
        'The first visible radio button in the panel gets checked and focused
        For Each objControl As Control In flwOptions.Controls
            If objControl.Visible Then
                CType(objControl, RadioButton).Checked = True
                objControl.Focus()
                Exit For
            End If
        Next

    End Sub


    Private Sub SetGUIStrings()

        Me.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.Title, "", "", "")

        Me.tbpRemittanceInformation.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.tbpRemittanceInformation, "", "", "")
        Me.tbpReportPreview.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.tbpReportPreview, "", "", "")

        Me.lblHeaderNew.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblRemittanceType, "", "", "")


        Me.optCRA.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.optCRA, "", "", "")
        Me.optQuebec.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.optQuebec, "", "", "")
        Me.optWCB.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)
        Me.btnRecord.Text = utlMsg.GetString(utlMsgBase.Common.ButtonRecord, "", "", "")

        Me.lblRemContactLabel.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblRemContactLabel, "", "", "")

        Me.lblHSFRate.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblHSFRate, "", "", "")
        Me.btnPrint.Text = utlMsg.GetString(utlMsgBase.Common.ButtonPrint, "", "", "")

        Me.btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose, "", "", "")

        Me.stpTips.SetToolTip(btnInternalNotes, utlMsg.GetString(utlMsgBase.frmTransactionNotes.lblInternalNotes, "", "", ""))

    End Sub

#End Region

#Region " Data Binding Sub "

    Private Sub SetControls()
        Me.flxReport.agxInitializeGrid()
        Me.ctxtHSFRate.agxNumberFmt(2, 2, "0")
        ' Only supplier contacts can be charged. The CRA contact stays in the box until
        ' SetFirstFocus checks a type and EnableRemitType sets that type's contact.
        Me.bizContact.AESetup(mgrGXStatic.genmContactType.Supplier, False)
        Me.bizContact.AEValue = mgrGXPayrollSettings.Settings.CRARemittanceContactID
    End Sub
#End Region

#End Region

#Region " Form Processing "

    ''' <summary>
    ''' Generates first if needed, so the confirmation shows the current total. Stops without saving
    ''' when no contact is picked or the user declines. On success the used period is removed and
    ''' the form resets for the next remittance.
    ''' </summary>
    Private Function SaveData() As Boolean

        'Make the remit so the total is valid
        'Ensure the totals
        If Not mblnRemitIsGenerated Then
            If Not GenerateRemit() Then
                Return False
            End If
        End If

        ' Check if the contact is set if not ask for it to be set.  
        If bizContact.AEValue = String.Empty Then
            utlMsg.ShowErrorMessage(utlMsgBase.frmPayrollRemit.PayrollSyntax, "", "")
            bizContact.Focus()
            Return False
        End If

        'Warnings
        If utlMsg.ShowConfirmation(utlMsgBase.frmPayrollRemit.ConfirmRemit, mstrRemitName, mdecTotalRemit.ToString("c"), "") = DialogResult.No Then
            Return False
        End If

        Cursor.Current = Cursors.WaitCursor


        'Grab the CRA contact (not saved in st)
        Dim objCRA As clsGXContacts = bizContact.AEGetContact

        'If we set up with pros and they change it to themselves ask them what they really want to do
        If mintRemitType <> mgrGXStatic.genmPayrollRemittanceType.CRA And objCRA.ContactID = mgrGXPayrollSettings.Settings.CRARemittanceContactID AndAlso mgrGXTip.Show(utlMsgBase.Tips.TipPrRemitCard, True) = DialogResult.Cancel Then
            bizContact.Focus()
            Return False
        End If


        Dim objProcess As New mgrGXTransactionsProcess

        'Do the work
        If mintRemitType = mgrGXStatic.genmPayrollRemittanceType.WCB Then
            'Process the WCB remittance
            If Not objProcess.ProcessPayrollRemittanceWCB(mobjRemit, mlstWCBPayCheques, objCRA, Me.mdecTotalRemit, mstrInternalNotes) Then
                glbError.ShowError()
                Return False
            End If

            ' WCB saves its own cheque collection. The other types save the cheques and details
            ' from the report result.
            If Not mgrGXTransactions.InsertPayrollRemittanceWCBTransaction(objProcess.GetHeader, objProcess.GetDetails, mobjRemit, mlstWCBPayCheques) Then
                glbError.ShowError()
                Return False
            End If
        Else
            'All other remittance types
            If Not objProcess.ProcessPayrollRemittance(mobjRemit, mobjRemitResult.PayCheques, mobjRemitResult.PayChequeDetails, objCRA, Me.mdecTotalRemit, mstrInternalNotes) Then
                glbError.ShowError()
                Return False
            End If

            'Set the HSFRate
            mobjRemit.HSFRate = Me.ctxtHSFRate.agxValue / 100

            'Save the database
            If Not mgrGXTransactions.InsertPayrollRemittanceTransaction(objProcess.GetHeader, objProcess.GetDetails, mobjRemit, mobjRemitResult.PayCheques, mobjRemitResult.PayChequeDetails) Then
                glbError.ShowError()
                Return False
            End If
        End If

        objProcess = Nothing

        'Reset remit period removing the period just used
        mlstRemitPeriods.Remove(mobjRemitPeriod)

        ' Rebinds the combo to the shortened list and restores the type's default contact.
        EnableRemitType()

        SetRemitPeriod()

        'Clear the record
        ResetRecord()

        Return True

    End Function


#End Region

#Region " Buttons "

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecord.Click
        If Me.SaveData() Then
            ' After recording, returns to the information tab, whose controls were reset for the
            ' next period.
            tabMain.SelectedTabPageIndex = 0
        End If
    End Sub

#End Region

#Region " Internal Notes "

    Private Sub btnInternalNotes_Click(sender As Object, e As EventArgs) Handles btnInternalNotes.Click
        'Show the notes.  If the user enters a new note save it so it can be duplicated
        'The user can hit print without closing the form

        Using objTransactionNotes As New frmTransactionNotes

            'Initialize
            If Not objTransactionNotes.InitializeForm(mstrInternalNotes, String.Empty, False) Then
                glbError.ShowError()
                Exit Sub
            End If

            'Show the form and if the user hits ok keep the internal notes.
            If objTransactionNotes.ShowDialog = DialogResult.OK Then
                mstrInternalNotes = objTransactionNotes.InternalNotes
            End If

        End Using


    End Sub

#End Region

#Region "Audit Number"

    ''' <summary>
    ''' The observer handler is added only when the number is shown. Closing uses the same Visible
    ''' test to remove it, so the two stay paired.
    ''' </summary>
    Private Sub AuditNumber_Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Am I suppose to show the audit number?
        If Not mgrGXPreferences.Settings.ShowNextTransactionNumber Then
            'No
            txtAuditNumber.Visible = False
            Exit Sub
        End If
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf AuditNumberRefresh
        AuditNumberRefresh(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sender and Args are not used, so the Load handler calls this with Nothing.
    ''' </summary>
    Sub AuditNumberRefresh(Sender As Object, Args As ObserverEventArgs)
        'The number is assigned once all the transactions are stored
        'So until then just show the next
        txtAuditNumber.Text = "#" & mgrGXTransactions.GetNextAuditNumber
    End Sub

    Private Sub AuditNumber_Form_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If txtAuditNumber.Visible Then
            'Dereference
            RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf AuditNumberRefresh
        End If
    End Sub


#End Region

#Region "VALIDATION Remittasnce types"

    ''' <summary>
    ''' Returns False when no type can be offered. InitializeForm then records a setup error and
    ''' reports failure. Tag buttons are only created when the CRA remittance frequency is not None.
    ''' </summary>
    Private Function SetupRemitTypes() As Boolean

        'Checks to see if the remit types are visible
        'sets up the radio buttons and returns with true when something is visible
        Dim blnVisible As Boolean = False

        'CRA (Also Quebec)
        If Me.mobjSettings.RemittanceFrequency <> mgrGXStatic.genmRemittanceCRA.Never Then
            ' Quebec shares the CRA frequency setting, so both period lists load together and both
            ' buttons hide together.
            Me.mlstCRAPeriods = mgrGXPayrollRemit.LoadUnremittedComboCurrentFiscal(mgrGXStatic.genmPayrollRemittanceType.CRA, "")
            Me.mlstQuebecPeriods = mgrGXPayrollRemit.LoadUnremittedComboCurrentFiscal(mgrGXStatic.genmPayrollRemittanceType.Quebec, "")
            blnVisible = True
        Else
            'Both CRA and Quebec are invisible
            Me.optCRA.Visible = False
            Me.optQuebec.Visible = False
        End If

        'WCB
        If Me.mobjSettings.WCBRemittanceFrequency <> mgrGXStatic.genmRemittanceWCB.Never Then
            Me.mlstWCBPeriods = mgrGXPayrollRemit.LoadUnremittedWCBComboCurrentFiscal
            blnVisible = True
        Else
            'WCB is invisible
            Me.optWCB.Visible = False
        End If

        'Custom Tags
        If Me.mobjSettings.RemittanceFrequency <> mgrGXStatic.genmRemittanceCRA.Never Then

            'Setup the tag type radio buttons
            'Does nothing if there is no custom stuff
            Me.SetupRemitTypeTags()

            'At least 1 custom tag exists
            If mdicTagNames.Count > 0 Then
                blnVisible = True
            End If
        End If

        Return blnVisible

    End Function

    ''' <summary>
    ''' Each deduction tag gets a radio button in flwOptions, so it joins the same mutually
    ''' exclusive group as the fixed types. Tab indexes start at 10 to follow the fixed buttons (0
    ''' to 2). Both dictionaries are filled together, so every tag button has a period list. A
    ''' repeated tag ID makes Dictionary.Add throw, which InitializeForm catches and reports as a
    ''' load failure.
    ''' </summary>
    Private Sub SetupRemitTypeTags()

        'Add remit tags inside CRA code
        'Only when CRA is visible do we need to do this
        Dim intIndex As Integer = 10
        For Each objItem As GARDENIA.AEListItemString In mgrGXPayrollRemit.LoadDeductionTagCombo()
            'Setup and add radio button
            Dim objRadio As New RadioButton
            objRadio.ForeColor = Color.Black
            objRadio.Name = "optTag" & objItem.ID
            objRadio.Size = Me.optCRA.Size
            objRadio.TabIndex = intIndex
            objRadio.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.optTag, objItem.ID, "", "")
            Me.flwOptions.Controls.Add(objRadio)


            'Load the tag periods
            Dim lstItems As List(Of AEListItemString) = mgrGXPayrollRemit.LoadUnremittedComboCurrentFiscal(mgrGXStatic.genmPayrollRemittanceType.Custom, objItem.ID)

            'Add both dictionaries
            mdicTagNames.Add(objRadio, objItem.ID)
            mdicTagPeriods.Add(objItem.ID, lstItems)


            'Setup the radio event handler
            AddHandler objRadio.CheckedChanged, AddressOf optRemitType_CheckedChanged

            'Increment tab index
            intIndex += 1

        Next

    End Sub

#End Region

#Region "Remit Types"

    ''' <summary>
    ''' Each switch raises CheckedChanged twice, once for the button losing the check and once for
    ''' the one gaining it. Only the second does the work. Cases are tried in order, so a checked
    ''' tag button falls through to Case Else.
    ''' </summary>
    Private Sub optRemitType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWCB.CheckedChanged, optCRA.CheckedChanged, optQuebec.CheckedChanged

        'Ensure the radio is checked
        'We detect the checked event so respond to the change to checked
        If Not CType(sender, RadioButton).Checked Then Exit Sub

        'Assume true
        Select Case True

            Case optCRA.Checked
                mintRemitType = mgrGXStatic.genmPayrollRemittanceType.CRA
                mstrRemitTag = String.Empty
                mstrRemitName = mgrGXStatic.StText(mgrGXStatic.genmIStatic.PayrollRemittanceType, mintRemitType)
                mstrReportTitle = utlMsg.GetString(utlMsgBase.rptRemittance.Title, "", "", "")
                mlstRemitPeriods = mlstCRAPeriods
                mstrRemitContactID = mobjSettings.CRARemittanceContactID

                mstrRemitHeader = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblInstructionsCRA, "", "", "")

            Case optQuebec.Checked
                mintRemitType = mgrGXStatic.genmPayrollRemittanceType.Quebec
                mstrRemitTag = String.Empty
                mstrRemitName = mgrGXStatic.StText(mgrGXStatic.genmIStatic.PayrollRemittanceType, mintRemitType)
                mstrReportTitle = utlMsg.GetString(utlMsgBase.rptQuebecRemittance.Title, "", "", "")
                mlstRemitPeriods = mlstQuebecPeriods
                mstrRemitContactID = mobjSettings.QuebecRemittanceContactID
                mstrRemitHeader = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblInstructionsQuebec, "", "", "")

            Case optWCB.Checked
                mintRemitType = mgrGXStatic.genmPayrollRemittanceType.WCB
                mstrRemitTag = String.Empty
                mstrRemitName = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)
                mstrReportTitle = utlMsg.GetString(utlMsgBase.rptWCBRemit.Title, "", "", "")
                mlstRemitPeriods = mlstWCBPeriods
                mstrRemitContactID = mobjSettings.WCBRemittanceContactID
                mstrRemitHeader = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblInstructionsWCB, mstrRemitName, "", "")


            Case Else
                'We have tags
                mintRemitType = mgrGXStatic.genmPayrollRemittanceType.Custom
                ' sender is a tag button here, since all three fixed buttons are unchecked. Its
                ' tag ID is the key into both dictionaries.
                mstrRemitTag = Me.mdicTagNames(CType(sender, RadioButton))
                mstrRemitName = Me.mstrRemitTag
                mstrReportTitle = utlMsg.GetString(utlMsgBase.rptRemittanceGn.Title, "", "", "")
                mlstRemitPeriods = Me.mdicTagPeriods.Item(Me.mstrRemitTag)
                ' Custom tags have no contact setting of their own and are charged to the CRA
                ' remittance contact by default.
                mstrRemitContactID = mobjSettings.CRARemittanceContactID
                mstrRemitHeader = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblInstructionsTag, mstrRemitTag, "", "")
        End Select


        EnableRemitType()

    End Sub

    ''' <summary>
    ''' Applies the selected type: instruction text, period list, default contact and period
    ''' caption. Any contact the user picked is replaced by the type's default. The HSF rate box
    ''' shows only for Quebec.
    ''' </summary>
    Private Sub EnableRemitType()

        'Set the instruction header
        Me.lblInstructionsHeader.Text = mstrRemitHeader

        'Set up the remit combo
        Me.cboRemitPeriod.AESetup(mlstRemitPeriods, True)

        'Set the remittance contact id
        Me.bizContact.AEValue = mstrRemitContactID

        If mintRemitType = mgrGXStatic.genmPayrollRemittanceType.WCB Then
            lblYearMonth.Text = GetRemitComboCaptionWCB()
        Else
            lblYearMonth.Text = GetRemitComboCaptionCRA()
        End If

        'Set up the hsf rate and show when needed
        Me.lblHSFRate.Visible = (mintRemitType = mgrGXStatic.genmPayrollRemittanceType.Quebec)
        Me.ctxtHSFRate.Visible = (mintRemitType = mgrGXStatic.genmPayrollRemittanceType.Quebec)

        Me.SetRemitPeriod()

        Me.ResetRecord()

    End Sub

#End Region

#Region "Changed Period"

    Private Sub cboRemitPeriod_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRemitPeriod.AEModified

        Me.SetRemitPeriod()
        Me.ResetRecord()

    End Sub

    Private Sub SetRemitPeriod()

        'Ensure the period is set
        If Not Me.cboRemitPeriod.AEHasValue Then
            Me.ctxtHSFRate.agxValue = 0
            Exit Sub
        End If

        'Gather the object (it has extra useful information)
        Me.mobjRemitPeriod = CType(Me.cboRemitPeriod.AESelectedItem, clsGXRemitPeriod)

        'Get the hsf rate for this period
        Me.ctxtHSFRate.agxValue = (mgrGXPayrollRemit.GetPreviousHSFRate(Me.mobjRemitPeriod.StopDate) * 100)


    End Sub

    ''' <summary>
    ''' Any change of type or period discards the generated remittance, the cached preview and
    ''' report, and the internal notes, so nothing from an earlier selection is recorded against the
    ''' new one. With no period, the buttons and contact are disabled and the contact is cleared.
    ''' </summary>
    Private Sub ResetRecord()
        mblnRemitIsGenerated = False
        mblnReportIsGenerated = False
        mobjRemit = Nothing
        mstrInternalNotes = String.Empty
        mdocLastReport = Nothing
        If Me.cboRemitPeriod.AEHasValue Then
            Me.btnInternalNotes.Enabled = True
            Me.btnPrint.Enabled = True
            Me.btnRecord.Enabled = True
            Me.bizContact.Enabled = True
            lblMessage.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblInstructionsRecord1, "", "", "")
        Else
            Me.btnInternalNotes.Enabled = False
            Me.btnPrint.Enabled = False
            Me.btnRecord.Enabled = False
            Me.bizContact.AEValue = String.Empty
            Me.bizContact.Enabled = False
            lblMessage.Text = String.Empty
        End If
    End Sub


    ''' <summary>
    ''' Builds the remittance header and totals for the current type and period. The flag set at the
    ''' end lets Print, Preview and Record reuse the result until ResetRecord clears it. The
    ''' remittance number is taken here, at generation, from the type and stop date.
    ''' </summary>
    Private Function GenerateRemit() As Boolean

        'This potentially takes a few seconds due to the cheques collected so fine.  
        'Then we can set the row total as well as the grid total.  Do it here so the user sees the current total.
        Cursor.Current = Cursors.WaitCursor

        'The only things that changed are the type/universal stuff
        mobjRemit = New clsGXPayrollRemittances
        mobjRemit.RemittanceType = mintRemitType
        mobjRemit.StartDate = mobjRemitPeriod.StartDate
        mobjRemit.StopDate = mobjRemitPeriod.StopDate

        'Remit number
        mobjRemit.PayrollRemittanceNumber = mgrGXPayrollRemit.GetNextRemitNumber(mintRemitType, mobjRemitPeriod.StopDate)

        'Set Quebec rate 
        If mintRemitType = mgrGXStatic.genmPayrollRemittanceType.Quebec Then
            mobjRemit.HSFRate = Me.ctxtHSFRate.agxValue / 100
        End If

        ' CRA, Quebec and custom tags share one report generator. Any other type is treated as
        ' WCB.
        Select Case mintRemitType
            Case mgrGXStatic.genmPayrollRemittanceType.CRA, mgrGXStatic.genmPayrollRemittanceType.Quebec, mgrGXStatic.genmPayrollRemittanceType.Custom

                'Generate the report.  
                'This collects all the cheques and does the totalling
                If GenerateRemitCRA() = False Then
                    Return False
                End If
            Case Else
                If GenerateRemitWCB() = False Then
                    Return False
                End If
        End Select

        'Set the total remit
        lblMessage.Text = utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblInstructionsRecord1WithAmount, mdecTotalRemit.ToString("c"), "", "")
        Cursor.Current = Cursors.Default
        mblnRemitIsGenerated = True
        Return True

    End Function

    Private Function GenerateRemitCRA() As Boolean


        'Generate the report.  This collects all the cheques and does the totalling
        Dim objRemitForm As New frmRemittanceRptDlg

        mobjRemitResult = objRemitForm.GenerateReport(mobjRemit, mstrRemitTag)

        ' A generic report error here means the period has nothing to remit, so it is replaced by
        ' the more specific message before being shown.
        If mobjRemitResult.Success = False Then
            If glbError.ErrorCode = utlMsgBase.Reports.ErRptNothingtodo Then
                glbError.SetError(utlMsgBase.Payroll.ErPrNothingtoremit, "", "", "")
            End If
            glbError.ShowError()
            Return False
        End If

        'Set the total remit
        mdecTotalRemit = mobjRemitResult.TotalPayment

        'Save the last report
        mdocLastReport = objRemitForm.GetCRADocument

        Return True

    End Function

    ''' <summary>
    ''' The cast requires the selected period to be a clsGXRemitPeriodWCB. mdicWCBYTD is read
    ''' afterwards by ShowReport and FillGridReportWCB, keyed by employee ID.
    ''' </summary>
    Private Function GenerateRemitWCB() As Boolean

        'Get the collection and ytd totals for all the employee and then set the total               
        mlstWCBPayCheques = mgrGXPayrollRemit.GetPayChequesWCBAndYTD(CType(Me.mobjRemitPeriod, clsGXRemitPeriodWCB).Province, mobjRemit.StartDate, mobjRemit.StopDate, mdicWCBYTD)

        'Ensure we have cheques
        If mlstWCBPayCheques.Count = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.Payroll.ErPrNothingtoremit, "", "")
            Return False
        End If

        'Add all the cheques together
        mdecTotalRemit = Decimal.Zero
        For Each objPayCheque As clsGXPayCheques In mlstWCBPayCheques
            mdecTotalRemit += objPayCheque.WCBAmount
        Next

        Return True

    End Function

#End Region

#Region "Report"

    ''' <summary>
    ''' WCB reports are built afresh on each print from the stored cheques and YTD totals. Other
    ''' types reuse the document saved by GenerateRemitCRA, and nothing opens when that is Nothing.
    ''' </summary>
    Private Sub ShowReport()

        If Me.mintRemitType = mgrGXStatic.genmPayrollRemittanceType.WCB Then

            'Generate the report.  
            'This collects all the cheques and does the totalling
            Dim objRemitForm As New frmRemittanceRptDlg

            If objRemitForm.GenerateReportWCB(CType(Me.mobjRemitPeriod, clsGXRemitPeriodWCB).Province, Me.mobjRemit, Me.mlstWCBPayCheques, Me.mdicWCBYTD) = False Then
                glbError.ShowError()
                Exit Sub
            End If

            ' An empty WCB report opens no viewer.
            If objRemitForm.ReportViewer.HasContent Then
                objRemitForm.ReportViewer.Show()
            End If

            'WCB report is generated by the form to get optimum speed
        Else

            'Can return no document
            If mdocLastReport Is Nothing Then Exit Sub

            Dim objReportViewer As New frmReportViewer
            With objReportViewer
                .Text = utlMsg.GetString(utlMsgBase.rptWCBRemit.Title, "", "", "")

                'Set the report 
                .Viewer1.Document = mdocLastReport

                .StartPosition = FormStartPosition.CenterParent
            End With
            objReportViewer.Show()
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Generates only when no current remittance exists. A failed generation has already shown
        ' its own message.
        If Not (mblnRemitIsGenerated OrElse GenerateRemit()) Then Return
        ShowReport()
    End Sub


#End Region

#Region "Combo Strings"


    ''' <summary>
    ''' A frequency not listed gives an empty caption.
    ''' </summary>
    Private Function GetRemitComboCaptionCRA() As String
        Select Case CType(mgrGXPayrollSettings.Settings.RemittanceFrequency, mgrGXStatic.genmRemittanceCRA)

            Case mgrGXStatic.genmRemittanceCRA.Monthly
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitMonthly, "", "", "")

            Case mgrGXStatic.genmRemittanceCRA.Quarterly
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitQuarterly, "", "", "")

            Case mgrGXStatic.genmRemittanceCRA.BiMonthly
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitBiMonthly, "", "", "")

            Case mgrGXStatic.genmRemittanceCRA.Weekly
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitWeekly, "", "", "")
            Case Else
                Return String.Empty
        End Select
    End Function

    Private Function GetRemitComboCaptionWCB() As String
        Select Case CType(mgrGXPayrollSettings.Settings.WCBRemittanceFrequency, mgrGXStatic.genmRemittanceWCB)

            Case mgrGXStatic.genmRemittanceWCB.Monthly
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitMonthly, "", "", "")

            Case mgrGXStatic.genmRemittanceWCB.Quarterly
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitQuarterly, "", "", "")

            Case mgrGXStatic.genmRemittanceWCB.SemiAnnually
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitSemiAnnually, "", "", "")

            Case mgrGXStatic.genmRemittanceWCB.Annually
                Return utlMsg.GetString(utlMsgBase.Payroll.PrPayrollRemitAnnually, "", "", "")

            Case Else
                Return String.Empty
        End Select
    End Function


#End Region

#Region "Preview Report Generation"

    ''' <summary>
    ''' With no period, the preview grid is emptied and the page change goes ahead. Moving to the
    ''' preview builds the grid on demand. If that fails, the change is cancelled and the user stays
    ''' on the information page.
    ''' </summary>
    Private Sub tabMain_SelectedPageChanging(sender As Object, e As TabPageChangingEventArgs) Handles tabMain.SelectedPageChanging

        'See if anything even exists
        If Not Me.cboRemitPeriod.AEHasValue Then
            Me.flxReport.agxRedrawOff()
            Me.flxReport.agxReset()
            Me.flxReport.agxRedrawOn()
            Exit Sub
        End If

        If e.Page Is Me.tbpReportPreview AndAlso Not Me.FillGridReport() Then
            e.Cancel = True
        End If

    End Sub


    ''' <summary>
    ''' The grid is built once per generated remittance. mblnReportIsGenerated is cleared by
    ''' ResetRecord when the type or period changes.
    ''' </summary>
    Private Function FillGridReport() As Boolean
        'Fills the basicly blank grid on report preview

        'First grab the cheques and make the report.  Go to the beginning and evaulate there.  
        'This potentially takes a few seconds due to the cheques collected so fine.  
        'Then we can set the row total as well as the grid total.  Do it here so the user sees the current total.

        If Not mblnRemitIsGenerated AndAlso Not GenerateRemit() Then Return False

        If mblnReportIsGenerated Then Return True


        Select Case mintRemitType
            Case mgrGXStatic.genmPayrollRemittanceType.CRA, mgrGXStatic.genmPayrollRemittanceType.Quebec, mgrGXStatic.genmPayrollRemittanceType.Custom
                Return FillGridReportBasic()

            Case mgrGXStatic.genmPayrollRemittanceType.WCB
                Return FillGridReportWCB()

        End Select

        ' Reached only for a type with no grid layout.
        Return False

    End Function

    ''' <summary>
    ''' Lays out 14 columns: 0 to 3 are fixed and 4 to 13 are amounts. The header string lists the
    ''' captions in the same order as the agxAddCol calls, so a new column needs an entry in both
    ''' and in the hide lists below.
    ''' </summary>
    Private Function FillGridReportBasic() As Boolean

        'Fill the grid report basic as used by cra, quebec and tag


        Dim decTotalGrossPay As Decimal = Decimal.Zero
        Dim decTotalAdvanceRepay As Decimal = Decimal.Zero
        Dim decTotalSumITX As Decimal = Decimal.Zero
        Dim decTotalSumCPP As Decimal = Decimal.Zero
        Dim decTotalSumEI As Decimal = Decimal.Zero
        Dim decTotalSumQPP As Decimal = Decimal.Zero
        Dim decTotalSumPPIP As Decimal = Decimal.Zero
        Dim decTotalNetOwing As Decimal = Decimal.Zero
        Dim decTotalEmployeeAmount As Decimal = Decimal.Zero
        Dim decTotalEmployerAmount As Decimal = Decimal.Zero

        'Reset the flex grid header and columns
        Me.flxReport.agxRedrawOff()
        Me.flxReport.agxReset()
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 0, True) 'Audit
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 12, True) 'Date
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 30, True) 'Name
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 10, True) 'Chueque number
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'Gross pay
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'advance repayment
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'ITX
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'CPP
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'EI
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'QPP
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'PPIP
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'employee amount
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'employer amount
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'Net remittance due

        'Set as top of report (biz reports need set within two rows of start of report)
        Me.flxReport.agxAddRowTitle(Me.mstrReportTitle)
        Me.flxReport.agxAddRowHeader( _
           "AUDITNUMBER," _
           & utlMsg.GetString(utlMsgBase.rptRemittance.lblChequeDate, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblEmployeeName, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblChequeNumber, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblGrossPay, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblAdvance, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblITX, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblCPP, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblEI, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptQuebecRemittance.lblQPP, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptQuebecRemittance.lblPPIP, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittanceGn.lblEmployeeDeduction, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittanceGn.lblEmployerShare, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.frmPayrollRemit.lblRemTotalRemit, "", "", "") _
           )

        'Set the proper data
        For Each objChequeWith As clsGXPayChequeWithRemittance In mobjRemitResult.PayChequesWithRemittance

            'Add row
            Me.flxReport.agxAddRow()

            'Audit
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 0) = ""
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 1) = objChequeWith.ChequeDate.ToString("d")
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 2) = objChequeWith.EmployeeName
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 3) = objChequeWith.ChequeNumber
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 4) = objChequeWith.GrossPay
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 5) = objChequeWith.AdvanceRepay
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 6) = objChequeWith.SumITX
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 7) = objChequeWith.SumCPP
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 8) = objChequeWith.SumEI
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 9) = objChequeWith.SumQPP
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 10) = objChequeWith.SumPPIP
            'employee amount
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 11) = objChequeWith.EmployeeAmount
            'employer amount
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 12) = objChequeWith.EmployerAmount
            'Net remittance due
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 13) = objChequeWith.NetAmount

            'Total
            decTotalGrossPay += objChequeWith.GrossPay
            decTotalAdvanceRepay += objChequeWith.AdvanceRepay
            decTotalSumITX += objChequeWith.SumITX
            decTotalSumCPP += objChequeWith.SumCPP
            decTotalSumEI += objChequeWith.SumEI
            decTotalSumQPP += objChequeWith.SumQPP
            decTotalSumPPIP += objChequeWith.SumPPIP
            decTotalNetOwing += objChequeWith.NetAmount

            decTotalEmployeeAmount += objChequeWith.EmployeeAmount
            decTotalEmployerAmount += objChequeWith.EmployerAmount

        Next

        ' The total row puts its label in the date column and totals every amount column,
        ' including ones hidden later for this type.
        Me.flxReport.agxAddRow()
        Me.flxReport.agxSetRowBold(Me.flxReport.agxLastRow)
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 1) = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptTotal, "")
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 4) = decTotalGrossPay
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 5) = decTotalAdvanceRepay
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 6) = decTotalSumITX
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 7) = decTotalSumCPP
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 8) = decTotalSumEI
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 9) = decTotalSumQPP
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 10) = decTotalSumPPIP

        'employee amount
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 11) = decTotalEmployeeAmount
        'employer amount
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 12) = decTotalEmployerAmount
        'Net remittance due
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 13) = decTotalNetOwing

        'Hide columns for specific remittance types
        'fixed columns:  audit, date, name, cheque number
        'columns 0 to 3
        'variable:  gross pay, advance repayment, ITX, CPP, EI, QPP, PPIP, employee, employer, total
        'columns 4 to 13

        Select Case mintRemitType
            ' CRA hides the Quebec-only deductions and the employee and employer split.
            Case mgrGXStatic.genmPayrollRemittanceType.CRA
                'QPP, PPIP
                Me.flxReport.Cols(9).Visible = False
                Me.flxReport.Cols(10).Visible = False
                'Employer totals
                Me.flxReport.Cols(11).Visible = False
                Me.flxReport.Cols(12).Visible = False

            Case mgrGXStatic.genmPayrollRemittanceType.Quebec
                'Advance repayment, CPP, EI
                Me.flxReport.Cols(5).Visible = False
                Me.flxReport.Cols(7).Visible = False
                Me.flxReport.Cols(8).Visible = False
                'Employer totals
                Me.flxReport.Cols(11).Visible = False
                Me.flxReport.Cols(12).Visible = False

            ' Custom tags show only the employee and employer amounts.
            Case mgrGXStatic.genmPayrollRemittanceType.Custom
                'Tags only remit basic pay
                Me.flxReport.Cols(4).Visible = False
                Me.flxReport.Cols(5).Visible = False
                Me.flxReport.Cols(6).Visible = False
                Me.flxReport.Cols(7).Visible = False
                Me.flxReport.Cols(8).Visible = False
                Me.flxReport.Cols(9).Visible = False
                Me.flxReport.Cols(10).Visible = False
                Me.flxReport.Cols(13).Visible = False


        End Select

        Me.flxReport.agxRedrawOn()

        mblnReportIsGenerated = True

        Return True

    End Function


    Private Function FillGridReportWCB() As Boolean
        'Fills the basicly blank grid on report preview

        Dim decTotalGrossPay As Decimal = Decimal.Zero
        Dim decTotalEligibleWages As Decimal = Decimal.Zero
        Dim decTotalWCBAmount As Decimal = Decimal.Zero

        ' The maximum comes from the period's province and the year of its stop date, so a period
        ' spanning a year end uses the later year.
        Dim decWCBMaxAmount As Decimal = mgrCRA.GetWCBMax(CType(mobjRemitPeriod, clsGXRemitPeriodWCB).Province, mobjRemit.StopDate.Year)

        Dim strWCB As String = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)

        'Reset the flex grid header and columns
        Me.flxReport.agxRedrawOff()
        Me.flxReport.agxReset()
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 0, True) 'Audit
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 12, True) 'Date
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 30, True) 'Name
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iString, 10, True) 'Chueque number
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'Gross amount
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'Eligible wages
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iPercentWCB, 12, True) 'Rate
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'WCB amount
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'YTD Earnings
        Me.flxReport.agxAddCol(agxFlexGridRemit.meStyle.iCurrency, 12, True) 'WCB Max


        'Set as top of report (biz reports need set within two rows of start of report)
        Me.flxReport.agxAddRowTitle(Me.mstrReportTitle)
        Me.flxReport.agxAddRowHeader( _
           "AUDITNUMBER," _
           & utlMsg.GetString(utlMsgBase.rptRemittance.lblChequeDate, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblEmployeeName, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblChequeNumber, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptRemittance.lblGrossPay, "", "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBEligiblePay, strWCB, "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBRate, strWCB, "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBAmount, strWCB, "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBYTD, strWCB, "", "") _
           & "," & utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBMax, strWCB, "", "") _
           )

        'Set the proper data
        For Each objChequeWith As clsGXPayCheques In mlstWCBPayCheques

            'Add row
            Me.flxReport.agxAddRow()

            'Audit
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 0) = ""
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 1) = objChequeWith.ChequeDate.ToString("d")
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 2) = objChequeWith.GetEmployee.GetFullName
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 3) = objChequeWith.ChequeNumber
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 4) = objChequeWith.GrossAmount
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 5) = objChequeWith.WCBEligibleWages
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 6) = objChequeWith.WCBRate
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 7) = objChequeWith.WCBAmount
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 8) = IIf(Me.mdicWCBYTD.ContainsKey(objChequeWith.EmployeeID), Me.mdicWCBYTD(objChequeWith.EmployeeID), Decimal.Zero)
            ' Per-cheque maximum is the yearly maximum times the cheque's WCB rate, rounded. With
            ' a rate held as 0.02, a maximum of 90000 gives 1800.
            Me.flxReport.Item(Me.flxReport.agxLastRow(), 9) = utlCmn.Round(decWCBMaxAmount * objChequeWith.WCBRate)

            decTotalGrossPay += objChequeWith.GrossAmount
            decTotalEligibleWages += objChequeWith.WCBEligibleWages
            decTotalWCBAmount += objChequeWith.WCBAmount

        Next

        'Totals
        Me.flxReport.agxAddRow()
        ' Only gross pay, eligible wages and the WCB amount are totalled. Rate, YTD earnings and
        ' maximum are per-employee values.
        Me.flxReport.agxSetRowBold(Me.flxReport.agxLastRow)

        Me.flxReport.Item(Me.flxReport.agxLastRow(), 1) = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptTotal, "")

        Me.flxReport.Item(Me.flxReport.agxLastRow(), 4) = decTotalGrossPay
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 5) = decTotalEligibleWages
        Me.flxReport.Item(Me.flxReport.agxLastRow(), 7) = decTotalWCBAmount

        Me.flxReport.agxRedrawOn()

        mblnReportIsGenerated = True

        Return True

    End Function



#End Region

End Class
