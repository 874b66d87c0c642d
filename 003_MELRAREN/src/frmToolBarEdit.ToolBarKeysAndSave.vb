' Edits which buttons a toolbar shows, using thirty fixed slot labels, lblDropInto0 to
' lblDropInto29, and stores the result. Each slot keeps its button picture in Image and its
' identifier in Tag, and a Nothing Tag marks the slot as empty. Dragging a filled slot onto the
' form clears it and sets the shared mblnDirty flag. SaveToolbarDisplay joins the Tags that remain
' into a comma-separated string on prxFinance and clears the flag. The Closing handler reads
' mblnDirty to decide whether to ask about saving before the form goes away.
Imports MivaDex
Imports AEFSharedObjects


Partial Friend Class frmToolBarEdit
    Inherits MELRAREN.frmBase

#Region "Menu Constants"
    'WARNING!!!! - Do not change these constansts values once they are defined.
    ' Each value is a unique number to identify a particular menu item or toolbar button. 
    ' They are used within the toolbar's stored buttons string to indicate which buttons are displayed.
    Private Enum menmToolBar
        ''' <summary>
        ''' The values are not contiguous: no member has 12, 19, 20, 26 or 30. Code must not assume
        ''' that a member's value equals its position in the list. Members marked Deprecated still
        ''' hold their numbers, so those numbers stay taken.
        ''' </summary>
        FiNew = 0
        FiOpen = 1
        FiSaveAs = 2
        FiSaveSnapshot = 3
        FiBackup = 4
        SeChartOfAccounts = 5
        TrEnter = 6
        TrGeneralJournal = 7
        TrPointOfSale = 8
        TrPayroll = 9
        TrProcessGSTReturn = 10
        TrProcessPSTReturn = 11
        TlBankRec = 13
        TlBudget = 14
        TlCashflow = 15
        TlTaxForcasterDeprecated = 16
        TlLoanCalculator = 17
        TlMaFinancialRatios = 18
        TlExportToFieldMaster = 21
        TlExportToCaseWare = 22
        TlQlFieldMasterDeprecated = 23
        HpContentsDeprecated = 24
        TlQlCalculatorDeprecated = 25
        TrPrintQueuedCheques = 27
        TrPrintQueuedInvoices = 28
        TrPrintQueuedStatements = 29
        SeContacts = 31
        RpBalanceSheet = 32
        RpIncomeExpense = 33
        RpNetWorth = 34
        RpChartOfAccounts = 35
        RpTrialBalance = 36
        RpCapitalAssetSchedule = 37
        RpInventory = 38
        RpLoan = 39
        RpRcReceivables = 40
        RpPsPayables = 41
        RpTransactions = 42
        RpGeneralLedger = 43
        RpBank = 44
        RpT2042 = 45
        TlBenchmarkingDeprecated = 46
        RpCCASchedule = 47
        RpCashReconciliation = 48
        RpT1163 = 49
        TrInventoryAdj = 50
        RpInventoryDet = 51
        TlDashboard = 52
        TrEdit = 53

    End Enum
#End Region

    ''' <summary>
    ''' Empties all thirty slots by setting both Image and Tag to Nothing. Clearing Tag is the part
    ''' that matters for saving, because SaveToolbarDisplay skips only slots whose Tag is Nothing. A
    ''' slot with no image but a leftover Tag would still be written out.
    ''' </summary>
    Private Sub ClearToolbarDisplay()

        lblDropInto0.Image = Nothing
        lblDropInto0.Tag = Nothing

        lblDropInto1.Image = Nothing
        lblDropInto1.Tag = Nothing

        lblDropInto2.Image = Nothing
        lblDropInto2.Tag = Nothing

        lblDropInto3.Image = Nothing
        lblDropInto3.Tag = Nothing

        lblDropInto4.Image = Nothing
        lblDropInto4.Tag = Nothing

        lblDropInto5.Image = Nothing
        lblDropInto5.Tag = Nothing

        lblDropInto6.Image = Nothing
        lblDropInto6.Tag = Nothing

        lblDropInto7.Image = Nothing
        lblDropInto7.Tag = Nothing

        lblDropInto8.Image = Nothing
        lblDropInto8.Tag = Nothing

        lblDropInto9.Image = Nothing
        lblDropInto9.Tag = Nothing

        lblDropInto10.Image = Nothing
        lblDropInto10.Tag = Nothing

        lblDropInto11.Image = Nothing
        lblDropInto11.Tag = Nothing

        lblDropInto12.Image = Nothing
        lblDropInto12.Tag = Nothing

        lblDropInto13.Image = Nothing
        lblDropInto13.Tag = Nothing

        lblDropInto14.Image = Nothing
        lblDropInto14.Tag = Nothing

        lblDropInto15.Image = Nothing
        lblDropInto15.Tag = Nothing

        lblDropInto16.Image = Nothing
        lblDropInto16.Tag = Nothing

        lblDropInto17.Image = Nothing
        lblDropInto17.Tag = Nothing

        lblDropInto18.Image = Nothing
        lblDropInto18.Tag = Nothing

        lblDropInto19.Image = Nothing
        lblDropInto19.Tag = Nothing

        lblDropInto20.Image = Nothing
        lblDropInto20.Tag = Nothing

        lblDropInto21.Image = Nothing
        lblDropInto21.Tag = Nothing

        lblDropInto22.Image = Nothing
        lblDropInto22.Tag = Nothing

        lblDropInto23.Image = Nothing
        lblDropInto23.Tag = Nothing

        lblDropInto24.Image = Nothing
        lblDropInto24.Tag = Nothing

        lblDropInto25.Image = Nothing
        lblDropInto25.Tag = Nothing

        lblDropInto26.Image = Nothing
        lblDropInto26.Tag = Nothing

        lblDropInto27.Image = Nothing
        lblDropInto27.Tag = Nothing

        lblDropInto28.Image = Nothing
        lblDropInto28.Tag = Nothing

        lblDropInto29.Image = Nothing
        lblDropInto29.Tag = Nothing


    End Sub
    ''' <summary>
    ''' One handler serves all three buttons and tells them apart by reference identity with Is, so
    ''' a new button added to the Handles list needs its own branch here. The Boolean that
    ''' SaveToolbarDisplay returns is ignored here. The save path closes a modal form through the
    ''' DialogResult it sets.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefault.Click, btnUndo.Click, btnSave.Click
        If sender Is btnDefault Then            'Create default toolbar
            ' The "Y" or "N" argument picks which layout LoadToolbarDisplay puts back into the
            ' slots.
            LoadToolbarDisplay("Y")
        ElseIf sender Is btnSave Then           'Save dropped toolbar buttons
            SaveToolbarDisplay()
        ElseIf sender Is btnUndo Then           'Restore what is saved
            LoadToolbarDisplay("N")
        End If

    End Sub
    ''' <summary>
    ''' Builds the stored toolbar string by walking the slots in fixed order from 0 to 29 and
    ''' appending each non-Nothing Tag. It writes a comma before every entry except the first one
    ''' written. For example, if slot 0 is empty, slot 1 has Tag 6, slot 2 is empty and slot 3 has
    ''' Tag 32, the result is "6,32". Empty slots leave no mark, so gaps between buttons close up on
    ''' save. If every slot is empty, an empty string is stored.
    ''' </summary>
    Private Function SaveToolbarDisplay() As Boolean
        ' The 80 is only a starting capacity, and the builder grows if thirty entries need more
        ' room.
        Dim sb As New System.Text.StringBuilder(80)
        Dim cntr As New Control
        Dim blnFirstTime As Boolean

        ' blnFirstTime stays True until the first Tag is appended. This keeps a comma out of the
        ' front even when the leading slots are empty.
        blnFirstTime = True
        If Not lblDropInto0.Tag Is Nothing Then
            ' Append with an Object argument writes the Tag's ToString text. Whatever
            ' LoadToolbarDisplay puts in Tag must therefore turn into the identifier text that is
            ' stored.
            sb.Append(lblDropInto0.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto1.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto1.Tag)
            blnFirstTime = False

        End If
        If Not lblDropInto2.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto2.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto3.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto3.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto4.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto4.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto5.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto5.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto6.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto6.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto7.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto7.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto8.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto8.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto9.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto9.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto10.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto10.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto11.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto11.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto12.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto12.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto13.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto13.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto14.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto14.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto15.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto15.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto16.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto16.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto17.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto17.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto18.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto18.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto19.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto19.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto20.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto20.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto21.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto21.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto22.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto22.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto23.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto23.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto24.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto24.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto25.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto25.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto26.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto26.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto27.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto27.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto28.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto28.Tag)
            blnFirstTime = False
        End If
        If Not lblDropInto29.Tag Is Nothing Then
            If Not blnFirstTime Then
                sb.Append(",")
            End If
            sb.Append(lblDropInto29.Tag)
            blnFirstTime = False
        End If

        ' Both values go to prxFinance here, and nothing in this file writes them anywhere else.
        ' Undo and Default work from what LoadToolbarDisplay supplies, not from the slots on
        ' screen.
        prxFinance.ToolbarButtons = sb.ToString
        ' Only optHide is read. The hidden setting is True exactly when that option is checked,
        ' whatever optShow shows.
        prxFinance.ToolbarHidden = optHide.Checked
        ' When the form is shown modally, setting DialogResult closes it (under Mono at once). By
        ' then mblnDirty has been cleared, so saving through btnSave does not bring up the save
        ' prompt. On the Yes path in the Closing handler, this also leaves DialogResult as OK.
        mblnDirty = False
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' Every path through this function reaches this line, so it returns True after storing the
        ' string and the hidden flag.
        Return True

    End Function
    ''' <summary>
    ''' Any mouse button pressed on a slot starts a drag, including on an empty slot. The payload is
    ''' the slot control's Name as text, which DragDrop later uses to find the slot. DoDragDrop does
    ''' not return until the drag ends.
    ''' </summary>
    Private Sub lblDropInto_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                      Handles lblDropInto0.MouseDown, lblDropInto1.MouseDown, lblDropInto2.MouseDown, lblDropInto3.MouseDown, _
                                      lblDropInto4.MouseDown, lblDropInto5.MouseDown, lblDropInto6.MouseDown, lblDropInto7.MouseDown, _
                                      lblDropInto8.MouseDown, lblDropInto9.MouseDown, lblDropInto10.MouseDown, lblDropInto11.MouseDown, _
                                      lblDropInto12.MouseDown, lblDropInto13.MouseDown, lblDropInto14.MouseDown, lblDropInto15.MouseDown, _
                                      lblDropInto16.MouseDown, lblDropInto17.MouseDown, lblDropInto18.MouseDown, lblDropInto19.MouseDown, _
                                      lblDropInto20.MouseDown, lblDropInto21.MouseDown, lblDropInto22.MouseDown, lblDropInto23.MouseDown, _
                                      lblDropInto24.MouseDown, lblDropInto25.MouseDown, lblDropInto26.MouseDown, lblDropInto27.MouseDown, _
                                      lblDropInto28.MouseDown, lblDropInto29.MouseDown
        Dim ctl As Label = CType(sender, Label)
        ctl.DoDragDrop(ctl.Name, DragDropEffects.All)
    End Sub
    ''' <summary>
    ''' Accepts any data entering the form as a Move without looking at its format. The payload is
    ''' checked only when it is dropped.
    ''' </summary>
    Private Sub ToolBarEdit_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub
    ''' <summary>
    ''' Dropping a dragged slot on the form removes that button by clearing both its Image and its
    ''' Tag. The slot is found by comparing the dropped text with each slot's Name. The order of the
    ''' ElseIf tests has no effect, because each slot has its own name; for example, lblDropInto2 is
    ''' tested after lblDropInto9. Adding a slot needs a branch here as well as in
    ''' ClearToolbarDisplay and SaveToolbarDisplay.
    ''' </summary>
    Private Sub ToolBarEdit_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim ctlName As String

        ' GetData with DataFormats.Text returns the Name string placed by lblDropInto_MouseDown.
        ' Text dropped from any other source goes through the same comparison.
        ctlName = CStr(e.Data.GetData(DataFormats.Text))
        If ctlName = lblDropInto0.Name Then
            lblDropInto0.Image = Nothing
            lblDropInto0.Tag = Nothing
        ElseIf ctlName = lblDropInto1.Name Then
            lblDropInto1.Image = Nothing
            lblDropInto1.Tag = Nothing
        ElseIf ctlName = lblDropInto3.Name Then
            lblDropInto3.Image = Nothing
            lblDropInto3.Tag = Nothing
        ElseIf ctlName = lblDropInto4.Name Then
            lblDropInto4.Image = Nothing
            lblDropInto4.Tag = Nothing
        ElseIf ctlName = lblDropInto5.Name Then
            lblDropInto5.Image = Nothing
            lblDropInto5.Tag = Nothing
        ElseIf ctlName = lblDropInto6.Name Then
            lblDropInto6.Image = Nothing
            lblDropInto6.Tag = Nothing
        ElseIf ctlName = lblDropInto7.Name Then
            lblDropInto7.Image = Nothing
            lblDropInto7.Tag = Nothing
        ElseIf ctlName = lblDropInto8.Name Then
            lblDropInto8.Image = Nothing
            lblDropInto8.Tag = Nothing
        ElseIf ctlName = lblDropInto9.Name Then

            lblDropInto9.Image = Nothing
            lblDropInto9.Tag = Nothing
        ElseIf ctlName = lblDropInto2.Name Then
            lblDropInto2.Image = Nothing
            lblDropInto2.Tag = Nothing
        ElseIf ctlName = lblDropInto10.Name Then
            lblDropInto10.Image = Nothing
            lblDropInto10.Tag = Nothing
        ElseIf ctlName = lblDropInto11.Name Then
            lblDropInto11.Image = Nothing
            lblDropInto11.Tag = Nothing
        ElseIf ctlName = lblDropInto12.Name Then
            lblDropInto12.Image = Nothing
            lblDropInto12.Tag = Nothing
        ElseIf ctlName = lblDropInto13.Name Then
            lblDropInto13.Image = Nothing
            lblDropInto13.Tag = Nothing
        ElseIf ctlName = lblDropInto14.Name Then
            lblDropInto14.Image = Nothing
            lblDropInto14.Tag = Nothing
        ElseIf ctlName = lblDropInto15.Name Then
            lblDropInto15.Image = Nothing
            lblDropInto15.Tag = Nothing
        ElseIf ctlName = lblDropInto16.Name Then
            lblDropInto16.Image = Nothing
            lblDropInto16.Tag = Nothing
        ElseIf ctlName = lblDropInto17.Name Then
            lblDropInto17.Image = Nothing
            lblDropInto17.Tag = Nothing
        ElseIf ctlName = lblDropInto18.Name Then
            lblDropInto18.Image = Nothing
            lblDropInto18.Tag = Nothing
        ElseIf ctlName = lblDropInto19.Name Then
            lblDropInto19.Image = Nothing
            lblDropInto19.Tag = Nothing
        ElseIf ctlName = lblDropInto20.Name Then
            lblDropInto20.Image = Nothing
            lblDropInto20.Tag = Nothing

        ElseIf ctlName = lblDropInto21.Name Then
            lblDropInto21.Image = Nothing
            lblDropInto21.Tag = Nothing

        ElseIf ctlName = lblDropInto22.Name Then
            lblDropInto22.Image = Nothing
            lblDropInto22.Tag = Nothing

        ElseIf ctlName = lblDropInto23.Name Then
            lblDropInto23.Image = Nothing
            lblDropInto23.Tag = Nothing

        ElseIf ctlName = lblDropInto24.Name Then
            lblDropInto24.Image = Nothing
            lblDropInto24.Tag = Nothing

        ElseIf ctlName = lblDropInto25.Name Then
            lblDropInto25.Image = Nothing
            lblDropInto25.Tag = Nothing

        ElseIf ctlName = lblDropInto26.Name Then
            lblDropInto26.Image = Nothing
            lblDropInto26.Tag = Nothing

        ElseIf ctlName = lblDropInto27.Name Then
            lblDropInto27.Image = Nothing
            lblDropInto27.Tag = Nothing

        ElseIf ctlName = lblDropInto28.Name Then
            lblDropInto28.Image = Nothing
            lblDropInto28.Tag = Nothing

        ElseIf ctlName = lblDropInto29.Name Then
            lblDropInto29.Image = Nothing
            lblDropInto29.Tag = Nothing
        End If
        ' mblnDirty is set even when the dropped text matches no slot. A drop that changes nothing
        ' still leads to the save prompt on close.
        mblnDirty = True
    End Sub

    ''' <summary>
    ''' Prompts only when mblnDirty is set, so closing with no unsaved drops goes ahead without
    ''' asking. BringToFront keeps the form visible behind the prompt. Cancel keeps the form open.
    ''' Yes saves first, and SaveToolbarDisplay clears mblnDirty. No and any other result let the
    ''' close go ahead, and the slot changes are never written to prxFinance.
    ''' </summary>
    Private Sub BaseForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim ui As Windows.Forms.DialogResult
        If mblnDirty = True Then
            Me.BringToFront()
            ui = utlMsg.ShowSaveConfirmation()
            Select Case ui
                Case System.Windows.Forms.DialogResult.Cancel               'Don't continue with closing toolbar dialog
                    e.Cancel = True
                    Return
                Case Windows.Forms.DialogResult.Yes                         'Save and quit
                    ' If the save returns False, the close is cancelled so the unsaved layout
                    ' stays on screen.
                    If SaveToolbarDisplay() = False Then
                        e.Cancel = True
                        Exit Sub                                            'No - so abort save
                    End If
                Case System.Windows.Forms.DialogResult.No                   'Conitnure closing
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fills in every visible caption by looking up a numeric message ID through utlMsg.GetString.
    ''' The three empty strings are passed as the extra arguments. Each call sets the text again
    ''' from the lookup, so running this after a change of language refreshes the captions.
    ''' </summary>
    Private Sub SetGuiStrings()
        ' The caption is set through the DevExpress SimpleButton type, so GARDENIA.AEButton has to
        ' convert to that type.
        CType(btnDefault, DevExpress.XtraEditors.SimpleButton).Text = utlMsg.GetString(487074965, "", "", "")
        CType(btnSave, DevExpress.XtraEditors.SimpleButton).Text = utlMsg.GetString(474932511, "", "", "")
        CType(btnUndo, DevExpress.XtraEditors.SimpleButton).Text = utlMsg.GetString(1577381412, "", "", "")
        ' The group box, the labels and both options take their captions straight from their Text
        ' properties, with no cast.
        grpMain.Text = utlMsg.GetString(-198644528, "", "", "")
        lblText0.Text = utlMsg.GetString(-1214532299, "", "", "")
        lblText1.Text = utlMsg.GetString(-1214532298, "", "", "")
        lblText10.Text = utlMsg.GetString(-1309102682, "", "", "")
        lblText11.Text = utlMsg.GetString(1419780673, "", "", "")
        lblText13.Text = utlMsg.GetString(256981259, "", "", "")
        lblText14.Text = utlMsg.GetString(1016496146, "", "", "")
        lblText15.Text = utlMsg.GetString(-549587795, "", "", "")
        lblText17.Text = utlMsg.GetString(-1712387209, "", "", "")
        lblText18.Text = utlMsg.GetString(-952872322, "", "", "")
        lblText2.Text = utlMsg.GetString(-1214532297, "", "", "")
        lblText21.Text = utlMsg.GetString(1419780674, "", "", "")
        lblText23.Text = utlMsg.GetString(256981260, "", "", "")
        lblText24.Text = utlMsg.GetString(1016496147, "", "", "")
        lblText25.Text = utlMsg.GetString(-549587794, "", "", "")
        lblText27.Text = utlMsg.GetString(-1712387208, "", "", "")
        lblText28.Text = utlMsg.GetString(-952872321, "", "", "")
        lblText29.Text = utlMsg.GetString(1776011034, "", "", "")
        lblText3.Text = utlMsg.GetString(-1214532296, "", "", "")
        lblText31.Text = utlMsg.GetString(1419780675, "", "", "")
        lblText32.Text = utlMsg.GetString(1823065202, "", "", "")
        lblText33.Text = utlMsg.GetString(256981261, "", "", "")
        lblText34.Text = utlMsg.GetString(1016496148, "", "", "")
        lblText35.Text = utlMsg.GetString(-549587793, "", "", "")
        lblText36.Text = utlMsg.GetString(-146303266, "", "", "")
        lblText37.Text = utlMsg.GetString(-1712387207, "", "", "")
        lblText38.Text = utlMsg.GetString(-952872320, "", "", "")
        lblText39.Text = utlMsg.GetString(1776011035, "", "", "")
        lblText4.Text = utlMsg.GetString(-1214532303, "", "", "")
        lblText40.Text = utlMsg.GetString(-1309102687, "", "", "")
        lblText41.Text = utlMsg.GetString(1419780668, "", "", "")
        lblText42.Text = utlMsg.GetString(1823065195, "", "", "")
        lblText43.Text = utlMsg.GetString(256981254, "", "", "")
        lblText44.Text = utlMsg.GetString(1016496141, "", "", "")
        lblText45.Text = utlMsg.GetString(-549587800, "", "", "")
        lblText47.Text = utlMsg.GetString(-1712387214, "", "", "")
        lblText48.Text = utlMsg.GetString(-952872327, "", "", "")
        lblText49.Text = utlMsg.GetString(1776011028, "", "", "")
        lblText5.Text = utlMsg.GetString(-1214532302, "", "", "")
        lblText50.Text = utlMsg.GetString(-1309102686, "", "", "")
        lblText51.Text = utlMsg.GetString(1419780669, "", "", "")
        lblText52.Text = utlMsg.GetString(1823065196, "", "", "")
        lblText53.Text = utlMsg.GetString(256981255, "", "", "")
        lblText6.Text = utlMsg.GetString(-1214532301, "", "", "")
        lblText7.Text = utlMsg.GetString(-1214532300, "", "", "")
        lblText8.Text = utlMsg.GetString(-1214532291, "", "", "")
        lblText9.Text = utlMsg.GetString(-1214532290, "", "", "")
        ' optHide and optShow get separate captions, but only optHide.Checked is read when saving.
        optHide.Text = utlMsg.GetString(1340456493, "", "", "")
        optShow.Text = utlMsg.GetString(265118014, "", "", "")
        ' The form's own title bar caption also comes from the message lookup.
        Me.Text = utlMsg.GetString(1113799308, "", "", "")
    End Sub

End Class
