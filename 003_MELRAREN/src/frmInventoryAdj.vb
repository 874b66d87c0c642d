' Hosts four inventory adjustment sub-forms (opening balance, quantity, value, transfer) as
' borderless child forms inside tab pages of tabMain, and shows only the pages that suit the
' chosen account. InitializeForm builds every page and sub-form once, and the Shown handler then
' loads the account and calls ShowTabs, which re-picks the pages from the account's current
' balance. The toolbar buttons act on whichever sub-form sits on the selected tab, found by the
' tab page Name. The sub-forms read the shared mobjAccount through the CallbackAccount event and
' ask for the pages to be rebuilt through Reset.
Imports C1.Win.C1SuperTooltip
Imports DevExpress.XtraEditors.Controls

Friend Class frmInventoryAdj
    Inherits frmBase
    Implements IAEForm

#Region " Members "

    Friend mobjAccount As clsGXAccounts
    ''' <summary>
    ''' Captions for the tab pages, read by index 0 to 3 in AddTabs. FillFrenchCaptions overwrites
    ''' those four entries, so it must run before AddTabs or the pages keep the English titles.
    ''' </summary>
    Friend maTabs() As String = New String() {"Adjust Balance", "Adjust Quantity", "Adjust Value", "Transfer", "Transfer 2"}

    Private mblnClosing As Boolean
    ''' <summary>
    ''' Stays True until InitializeForm finishes. While it is set, SetAccount does not call
    ''' ShowTabs, and ShowTabs does not append tabMain to the resize list.
    ''' </summary>
    Private mblnLoading As Boolean = True
    Private mblnLoadingTabs As Boolean = False

    Public Property Account() As clsGXAccounts
        Get
            Account = mobjAccount
        End Get
        Set(ByVal Value As clsGXAccounts)
            mobjAccount = Value
        End Set
    End Property

#End Region

#Region " Form Wide Functions "
    ''' <summary>
    ''' FillFrenchCaptions must come before AddTabs, since the tab titles are copied from maTabs
    ''' when the pages are created. The toolbar buttons start disabled and are enabled by ShowTabs
    ''' once an account is known.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        AESetupBase(Me)
        FillFrenchCaptions()

        AddTabs()

        'Setup controls
        bizAccount.AESetup(mgrGXStatic.genmAccountSearchType.PostableInventory, False)

        btnEditNotes.Enabled = False
        btnRecord.Enabled = False
        btnRecap.Enabled = False

        ' Setup Form resize variables
        AESetupResize()
        mblnLoading = False
        Return True
    End Function

    ''' <summary>
    ''' ShowTabs is called here whether or not an account was preloaded. With a preloaded account it
    ''' runs twice, once through SetAccount and once below. With no account it does nothing and
    ''' leaves tabMain hidden until the picker selects one.
    ''' </summary>
    Private Sub frmInventoryAdj_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'Preload account depending on treeview selection 
        If mobjAccount Is Nothing Then
            bizAccount.AEShowPicker()
        Else
            bizAccount.AEValue = mobjAccount.AccountID
            SetAccount()
        End If

        LoadSubForms()

        ShowTabs()

        EnableEditReverse()
    End Sub

    Private Sub EnableEditReverse()
        ' btnEdit_Click casts MdiParent to frmMainMenu, so the button is hidden when the form is
        ' not an MDI child.
        If MdiParent Is Nothing Then
            btnEdit.Visible = False
        End If
    End Sub

    Private Sub LoadSubForms()
        tabMain.Visible = True
        Dim Tab As TabPage
        For Each Tab In Me.tabMain.TabPages
            Tab.Show()
        Next
        ' Shown as a dialog, the modal loop has disabled the page forms with the forms behind it, also
        ' those of pages not added yet (quantity and value after a first Record on the opening page).
        mfrmInventoryOpeningNew.Enabled = True
        mfrmInventoryQuantityNew.Enabled = True
        mfrmInventoryValueNew.Enabled = True
        mfrmInventoryTransferNew.Enabled = True
    End Sub

    Private Sub bizAccount_AEItemSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles bizAccount.AEItemSelected
        mobjAccount = bizAccount.AEGetAccount()
        SetAccount()
    End Sub

    ''' <summary>
    ''' Does nothing while no account is chosen. During loading it only shows the tip, because Shown
    ''' calls ShowTabs itself afterwards.
    ''' </summary>
    Private Sub SetAccount()
        If Not mobjAccount Is Nothing Then
            If Not mblnLoading Then
                ShowTabs()
            End If

            ShowTips()
        End If
    End Sub

#End Region

#Region " Show Tabs "

    ''' <summary>
    ''' Pages and sub-forms are created once and reused. ShowTabs later detaches and re-adds the
    ''' same page objects, so each sub-form keeps its own state across account changes.
    ''' </summary>
    Private Sub AddTabs()
        mtabpOpening = New System.Windows.Forms.TabPage
        mtabpQuantity = New System.Windows.Forms.TabPage
        mtabpValue = New System.Windows.Forms.TabPage
        mtabpTransfer = New System.Windows.Forms.TabPage
        mfrmInventoryOpeningNew = New MELRAREN.frmInventoryAdjOpening
        mfrmInventoryQuantityNew = New MELRAREN.frmInventoryAdjQuantity
        mfrmInventoryValueNew = New MELRAREN.frmInventoryAdjValue
        mfrmInventoryTransferNew = New MELRAREN.frmInventoryAdjTransfer

        AddTabPage(mtabpOpening, "mtabpOpening", maTabs(0), mfrmInventoryOpeningNew)
        AddTabPage(mtabpQuantity, "mtabpQuantity", maTabs(1), mfrmInventoryQuantityNew)
        AddTabPage(mtabpValue, "mtabpValue", maTabs(2), mfrmInventoryValueNew)
        AddTabPage(mtabpTransfer, "mtabpTransfer", maTabs(3), mfrmInventoryTransferNew)

        mfrmInventoryOpeningNew.Show()
        mfrmInventoryQuantityNew.Show()
        mfrmInventoryValueNew.Show()
        mfrmInventoryTransferNew.Show()

    End Sub

    ''' <summary>
    ''' Example: a balance of 0 with a quantity of 5 gives only the opening page, and a balance of
    ''' 100 with a quantity of 5 gives the quantity and value pages. The transfer page is added as
    ''' well only when the account both allows transfers and uses inventory detail. SetupForm is
    ''' called again on every page that is shown.
    ''' </summary>
    Private Sub ShowTabs()
        mblnLoadingTabs = True

        Dim fShowTabs As Boolean = False
        tabMain.Visible = False
        If Not mobjAccount Is Nothing Then

            Dim objBalance As clsGXAccountBalance = mgrGXBalances.GetInventoryAccountBalance(mobjAccount.AccountID, "")

            ' Removes every page currently shown, so the set picked below fully replaces the
            ' previous one.
            tabMain.Controls.Clear()

            If objBalance.Balance = 0 Or objBalance.Quantity = 0 Then
                tabMain.TabPages.Add(mtabpOpening)
                mfrmInventoryOpeningNew.SetupForm()
                fShowTabs = True
            Else
                tabMain.TabPages.Add(mtabpQuantity)
                tabMain.TabPages.Add(mtabpValue)
                mfrmInventoryQuantityNew.SetupForm()
                mfrmInventoryValueNew.SetupForm()
                fShowTabs = True
            End If


            If mobjAccount.AllowTransfer And mobjAccount.UsesInventoryDetail Then
                tabMain.TabPages.Add(mtabpTransfer)
                mfrmInventoryTransferNew.SetupForm()
                fShowTabs = True
            End If
            btnEditDetails.Enabled = mobjAccount.UsesInventoryDetail
            btnEditNotes.Enabled = True
            btnRecord.Enabled = True
            btnRecap.Enabled = True
            tabMain.Visible = True

            ' Moves focus on to the first control of the new pages. Any exception from SendKeys is
            ' ignored so that focus handling cannot stop the tab setup.
            Try
                SendKeys.Send("{TAB}")
            Catch
            End Try

            If fShowTabs Then
                If Not mblnLoading Then
                    AEFormResizeAppendControls(tabMain)
                End If
                AEFormDoResize()
            End If
            tabMain.Visible = True
            mblnLoadingTabs = False
        End If
    End Sub

    ''' <summary>
    ''' A Form can only be placed inside another control once TopLevel is False, because Windows
    ''' Forms rejects adding a top-level form to a control. The border is removed so the sub-form
    ''' blends into the page, offset by (4,8).
    ''' </summary>
    Private Sub AddTabPage(ByVal ctl As TabPage, ByVal sName As String, ByVal sTitle As String, ByVal frm As Form)
        ctl.BackColor = System.Drawing.Color.WhiteSmoke
        ctl.Location = New System.Drawing.Point(4, 10)
        ctl.Name = sName
        ctl.Size = New System.Drawing.Size(624, 310)
        ctl.TabIndex = 0
        ctl.Text = sTitle

        frm.Top = 8
        frm.Left = 4
        frm.TopLevel = False
        frm.FormBorderStyle = FormBorderStyle.None

        tabMain.Controls.Add(ctl)

        ctl.Controls.Add(frm)
    End Sub

#End Region

#Region "Subform Callback/Reset methods"
    ''' <summary>
    ''' Sub-forms raise this with a ByRef argument to receive the account chosen on this form, so
    ''' they never hold their own copy of the selection.
    ''' </summary>
    Private Sub Subform_CallbackAccount(ByRef obj As clsGXAccounts) Handles mfrmInventoryOpeningNew.CallbackAccount, _
        mfrmInventoryQuantityNew.CallbackAccount, mfrmInventoryValueNew.CallbackAccount, mfrmInventoryTransferNew.CallbackAccount
        obj = mobjAccount
    End Sub
    ''' <summary>
    ''' A sub-form raises Reset after it changes the account, and SetAccount then re-runs ShowTabs.
    ''' For example, once an opening balance is recorded, the opening page gives way to the quantity
    ''' and value pages.
    ''' </summary>
    Private Sub Subform_Reset(ByRef Sender As Object) Handles mfrmInventoryOpeningNew.Reset, _
        mfrmInventoryQuantityNew.Reset, mfrmInventoryValueNew.Reset, mfrmInventoryTransferNew.Reset
        SetAccount()
    End Sub
#End Region

#Region " Toolbar events "

    Private Sub BaseForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mblnClosing = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region " Tips & Hints "
    ''' <summary>
    ''' Sets the tooltips from message ids in every language. When the language is not English, it
    ''' also replaces the button, label, window and tab captions with French text.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        stpTips.SetToolTip(btnEdit, utlMsg.GetString(-61872848, "", "", ""))
        stpTips.SetToolTip(btnEditNotes, utlMsg.GetString(1269785179, "", "", ""))

        If Not prxLanguage.IsEnglish() Then
            btnRecord.Text = "&Enregistrer"
            btnRecap.Text = "&Aperçu"
            btnClose.Text = "&Fermer"
            btnEditDetails.Text = "Modifier les &détails de stocks..."
            Label11.Text = "Compte :"
            Me.Text = "Rajuster des stocks"

            maTabs(0) = "Rajuster le solde"
            maTabs(1) = "Rajuster la quantité"
            maTabs(2) = "Rajuster la valeur"
            maTabs(3) = "Transfert"
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The button is enabled in ShowTabs only when an account is loaded and uses inventory detail,
    ''' so mobjAccount is set here. If InitializeForm fails, the error is shown and the dialog is
    ''' never opened.
    ''' </summary>
    Private Sub btnEditDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDetails.Click
        Using frmInvDetail As New frmInventoryDetailEdit
        If Not frmInvDetail.InitializeForm(mobjAccount.AccountID) Then
            glbError.ShowError()
            Exit Sub
        End If
        frmInvDetail.ShowDialog()
        End Using
    End Sub

#Region "Tip Handling"
    ' Tip Booleans
    Private TipQuantityShown As Boolean
    Private TipTransferShown As Boolean
    Private TipValueShown As Boolean

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        CType(MdiParent, frmMainMenu).LaunchTransactionEdit()
    End Sub

    Private Sub tabMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabMain.SelectedIndexChanged
        ShowTips()
    End Sub

    Private Sub ShowTips()
        If tabMain.TabCount = 0 Then
            Exit Sub
        End If
        ' Dispatches on the tab page Name set in AddTabPage, so renaming a page there would
        ' silently stop its tip.
        Select Case tabMain.SelectedTab.Name
            Case "mtabpOpening", "mtabpQuantity"
                If Not TipQuantityShown Then
                    TipQuantityShown = True
                    mgrGXTip.Show(utlMsgBase.Tips.TipInvQuantity, "")
                End If
            Case "mtabpTransfer"
                If Not TipTransferShown Then
                    TipTransferShown = True
                    mgrGXTip.Show(utlMsgBase.Tips.TipInvTransfer, "")
                End If
            Case "mtabpValue"
                If Not TipValueShown Then
                    TipValueShown = True
                    mgrGXTip.Show(utlMsgBase.Tips.TipInvValue, "")
                End If
        End Select
    End Sub
#End Region

#Region "Audit Number"
    Private Sub AuditNumber_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the preference is off, the textbox is hidden and no observer handler is attached.
        ' AuditNumber_Form_Closing relies on that hidden state to skip the matching RemoveHandler.
        If Not mgrGXPreferences.Settings.ShowNextTransactionNumber Then
            txtAuditNumber.Visible = False
            Exit Sub
        End If
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf AuditNumberRefresh
        ' Fills the number once straight away; later observer refreshes keep it current.
        AuditNumberRefresh(Nothing, Nothing)
    End Sub

    Public Sub AuditNumberRefresh(Sender As Object, Args As ObserverEventArgs)
        txtAuditNumber.Text = "#" & mgrGXTransactions.GetNextAuditNumber
    End Sub

    Private Sub AuditNumber_Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If txtAuditNumber.Visible Then
            RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf AuditNumberRefresh
        End If
    End Sub
#End Region

#Region "Reversal"
    ''' <summary>
    ''' Subscribes on every load, unlike the audit number, and Reversal_Form_Closing always
    ''' unsubscribes.
    ''' </summary>
    Private Sub Reversal_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf ReversalRefresh
    End Sub

    Private Sub ReversalRefresh(sender As Object, e As ObserverEventArgs)
        ' Only this one sender value causes the tabs to be rebuilt for the current account; every
        ' other refresh is ignored here.
        If CInt(sender) = 6 Then
            SetAccount()
        End If
    End Sub

    Private Sub Reversal_Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf ReversalRefresh
    End Sub
#End Region

    ''' <summary>
    ''' Alt+N opens the notes. The edit button answers Alt+E in English and Alt+M in French, in line
    ''' with its captions. The key is suppressed so it does not also reach the focused control.
    ''' </summary>
    Private Sub frmInventoryAdj_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyTrue As Boolean = True
        If KeyTrue = (e.Alt And e.KeyCode = Keys.N) Then
            btnEditNotes.PerformClick()
            e.SuppressKeyPress = True
        ElseIf KeyTrue = (glbCulture.IsEnglish And e.Alt And e.KeyCode = Keys.E) Then
            btnEdit.PerformClick()
            e.SuppressKeyPress = True
        ElseIf KeyTrue = (glbCulture.IsFrench And e.Alt And e.KeyCode = Keys.M) Then
            btnEdit.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected sub-form's notes into the notes dialog, tagged "IN". Only on OK are the
    ''' notes written back, and that sub-form is then marked dirty so that closing will prompt to
    ''' save.
    ''' </summary>
    Private Sub btnEditNotes_Click(sender As Object, e As EventArgs) Handles btnEditNotes.Click
        If tabMain.TabCount = 0 Then
            Exit Sub
        End If
        Dim sNotes As String = String.Empty
        Select Case tabMain.SelectedTab.Name
            Case "mtabpOpening"
                sNotes = mfrmInventoryOpeningNew.InternalNotes
            Case "mtabpQuantity"
                sNotes = mfrmInventoryQuantityNew.InternalNotes
            Case "mtabpTransfer"
                sNotes = mfrmInventoryTransferNew.InternalNotes
            Case "mtabpValue"
                sNotes = mfrmInventoryValueNew.InternalNotes
        End Select

        Using frmNotes As New frmTransactionNotes
        If Not frmNotes.InitializeForm(sNotes, "IN", False) Then
            glbError.ShowError()
            Exit Sub
        End If
        If frmNotes.ShowDialog() = DialogResult.OK Then
            Select Case tabMain.SelectedTab.Name
                Case "mtabpOpening"
                    mfrmInventoryOpeningNew.InternalNotes = frmNotes.InternalNotes
                    mfrmInventoryOpeningNew.mobjDirtyHelper.IsDirty = True
                Case "mtabpQuantity"
                    mfrmInventoryQuantityNew.InternalNotes = frmNotes.InternalNotes
                    mfrmInventoryQuantityNew.mobjDirtyHelper.IsDirty = True
                Case "mtabpTransfer"
                    mfrmInventoryTransferNew.InternalNotes = frmNotes.InternalNotes
                    mfrmInventoryTransferNew.mobjDirtyHelper.IsDirty = True
                Case "mtabpValue"
                    mfrmInventoryValueNew.InternalNotes = frmNotes.InternalNotes
                    mfrmInventoryValueNew.mobjDirtyHelper.IsDirty = True
            End Select
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Recap and Record act only on the sub-form of the selected tab. Other pages that are shown
    ''' are left untouched.
    ''' </summary>
    Private Sub btnRecap_Click(sender As Object, e As EventArgs) Handles btnRecap.Click
        Select Case tabMain.SelectedTab.Name
            Case "mtabpOpening"
                mfrmInventoryOpeningNew.Recap()
            Case "mtabpQuantity"
                mfrmInventoryQuantityNew.Recap()
            Case "mtabpTransfer"
                mfrmInventoryTransferNew.Recap()
            Case "mtabpValue"
                mfrmInventoryValueNew.Recap()

        End Select
    End Sub

    Private Sub btnRecord_Click(sender As Object, e As EventArgs) Handles btnRecord.Click
        Record()
    End Sub

    ''' <summary>
    ''' Returns the sub-form's result so that the close handler can cancel closing when saving
    ''' fails. An unknown tab name counts as a failure.
    ''' </summary>
    Private Function Record() As Boolean
        Select Case tabMain.SelectedTab.Name
            Case "mtabpOpening"
                Return mfrmInventoryOpeningNew.Record()
            Case "mtabpQuantity"
                Return mfrmInventoryQuantityNew.Record()
            Case "mtabpTransfer"
                Return mfrmInventoryTransferNew.Record()
            Case "mtabpValue"
                Return mfrmInventoryValueNew.Record()
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Only the selected tab's sub-form is checked for unsaved changes. Cancel keeps the form open,
    ''' Yes closes only if Record succeeds, and any other answer closes without saving.
    ''' </summary>
    Private Sub frmInventoryAdj_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Dirty As Boolean = False

        Select Case tabMain.SelectedTab.Name
            Case "mtabpOpening"
                Dirty = mfrmInventoryOpeningNew.mobjDirtyHelper.IsDirty
            Case "mtabpQuantity"
                Dirty = mfrmInventoryQuantityNew.mobjDirtyHelper.IsDirty
            Case "mtabpTransfer"
                Dirty = mfrmInventoryTransferNew.mobjDirtyHelper.IsDirty
            Case "mtabpValue"
                Dirty = mfrmInventoryValueNew.mobjDirtyHelper.IsDirty
        End Select

        If Dirty Then
            Me.BringToFront()
            Dim Result As DialogResult = utlMsg.ShowSaveConfirmation()
            Select Case Result
                Case System.Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case System.Windows.Forms.DialogResult.Yes
                    If Not Record() Then
                        e.Cancel = True
                    End If
            End Select
        End If
    End Sub
End Class
