Imports System.ComponentModel
Imports GARDENIA
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports C1.Win.C1Input
Imports C1.Win.C1SuperTooltip
Imports C1.Win.C1FlexGrid
Imports System.Web.Script.Serialization
Imports AgExpertCloudService

Partial Class frmTransactionEdit
    Inherits frmBase

#Region " Controls "

#End Region

#Region " Detail Section Declarations "

#End Region

#Region " Form Declarations "

    'Bank Import Mode

#End Region

#Region " Subroutines for adding Rows "

    Private Sub DetailAddRow()
        Dim usrLine As New usrTransactionEditLine
        Dim objTd As New clsTd
        Dim lstDetailControls As New ArrayList

#Region " Append Controls "

        Dim intTabIndex As Integer
        Dim loHyper As Font

        mintIndex += 1
        ' The new row's index is the count before it is added, so it is the position it will hold
        ' in mlstRows.
        mintCurrentRow = mlstRows.Count

        'determine the new tab index based on the current location
        intTabIndex = mintCurrentRow * 10
        loHyper = New Font("Tahoma", 8.25, FontStyle.Regular, GraphicsUnit.Point, (CType(0, Byte)))

        'create contorls and assign the object to the row
        objTd.usrLine = usrLine

        'Create the row control
        usrLine.Name = "usrEditLine" & mintIndex
        ' The line stays hidden until it has been resized and positioned, then it is shown after
        ' ReloadDetailGrid.
        usrLine.Visible = False
        pnlDetail.Controls.Add(usrLine)
        pnlDetail.BringToFront()

        'Add a holder for the actual record number used
        lstDetailControls.Add(String.Empty)

        'Assign the Transaction Type DropDown
        lstDetailControls.Add(usrLine.cboTdTransType)
        AddHandler usrLine.cboTdTransType.Enter, AddressOf DetailControl_Enter
        ' Each row takes a block of ten tab indices starting at 100, so row 2 uses 120 to 128.
        ' DetailDeleteCurrentRow shifts later rows back one block with SetTabOrder(-10).
        usrLine.cboTdTransType.TabIndex = intTabIndex + 100
        usrLine.cboTdTransType.Tag = mintCurrentRow

        'Create the Account control
        lstDetailControls.Add(usrLine.txtTdAccount)
        AddHandler usrLine.txtTdAccount.Enter, AddressOf DetailControl_Enter
        utlForm.SetTabOnEnterSingle(usrLine.txtTdAccount)
        usrLine.txtTdAccount.TabIndex = intTabIndex + 101
        usrLine.txtTdAccount.Tag = mintCurrentRow

        'Create the Description control
        lstDetailControls.Add(usrLine.txtTdDescription)
        AddHandler usrLine.txtTdDescription.Enter, AddressOf DetailControl_Enter
        utlForm.SetTabOnEnterSingle(usrLine.txtTdDescription)
        usrLine.txtTdDescription.TabIndex = intTabIndex + 102
        usrLine.txtTdDescription.Tag = mintCurrentRow

        'Create the Quantity control
        lstDetailControls.Add(usrLine.ctxtTdQuantity)
        AddHandler usrLine.ctxtTdQuantity.Enter, AddressOf DetailControl_Enter
        utlForm.SetTabOnEnterSingle(usrLine.ctxtTdQuantity)
        usrLine.ctxtTdQuantity.TabIndex = intTabIndex + 103
        usrLine.ctxtTdQuantity.Tag = mintCurrentRow

        'create the amount control
        lstDetailControls.Add(usrLine.ctxtTdAmount)
        AddHandler usrLine.ctxtTdAmount.Enter, AddressOf DetailControl_Enter
        utlForm.SetTabOnEnterSingle(usrLine.ctxtTdAmount)
        usrLine.ctxtTdAmount.TabIndex = intTabIndex + 104
        usrLine.ctxtTdAmount.Tag = mintCurrentRow

        'create the tax codes drop down
        lstDetailControls.Add(usrLine.cboTdTax)
        AddHandler usrLine.cboTdTax.Enter, AddressOf DetailControl_Enter
        usrLine.cboTdTax.TabIndex = intTabIndex + 105
        usrLine.cboTdTax.Tag = mintCurrentRow

        'create the GST
        lstDetailControls.Add(usrLine.ctxtTdGST)
        AddHandler usrLine.ctxtTdGST.Enter, AddressOf DetailControl_Enter
        utlForm.SetTabOnEnterSingle(usrLine.ctxtTdGST)
        usrLine.ctxtTdGST.TabIndex = intTabIndex + 106
        usrLine.ctxtTdGST.Tag = mintCurrentRow

        'create the PST control
        lstDetailControls.Add(usrLine.ctxtTdPST)
        AddHandler usrLine.ctxtTdPST.Enter, AddressOf DetailControl_Enter
        utlForm.SetTabOnEnterSingle(usrLine.ctxtTdPST)
        usrLine.ctxtTdPST.TabIndex = intTabIndex + 107
        usrLine.ctxtTdPST.Tag = mintCurrentRow

        'Create the total control
        lstDetailControls.Add(usrLine.ctxtTdTotal)
        AddHandler usrLine.ctxtTdTotal.Enter, AddressOf DetailControl_Enter
        utlForm.SetTabOnEnterSingle(usrLine.ctxtTdTotal)
        usrLine.ctxtTdTotal.TabIndex = intTabIndex + 108
        usrLine.ctxtTdTotal.Tag = mintCurrentRow
        usrLine.ctxtTdTotal.ReadOnly = True

        'Create the edit button and attach it to the row
        lstDetailControls.Add(usrLine.btnTdEdit)
        AddHandler usrLine.btnTdEdit.Click, AddressOf DetailControl_Enter
        usrLine.btnTdEdit.Tag = mintCurrentRow
        stpTips.SetToolTip(usrLine.btnTdEdit, utlMsg.GetString(1768881406, "", "", ""))

        'Create the delete button and attach it to the row
        lstDetailControls.Add(usrLine.btnTdDelete)
        AddHandler usrLine.btnTdDelete.Click, AddressOf DetailControl_Enter
        usrLine.btnTdDelete.Tag = mintCurrentRow

        'create the add button and attach it to the row
        lstDetailControls.Add(usrLine.btnTdAdd)
        AddHandler usrLine.btnTdAdd.Click, AddressOf DetailControl_Enter
        usrLine.btnTdAdd.Tag = mintCurrentRow

        'Add the line to the control holders
        lstDetailControls.Add(usrLine)

        'Assign the internal ID
        objTd.RecId = DetailGetNextDetailNo()

        'Setup a few basic properties of this line
        objTd.Account = Nothing
        objTd.CapitalAsset = Nothing
        objTd.CCASchedule = Nothing
        objTd.InventoryDetails = Nothing
        objTd.Payments = Nothing
        objTd.GSTUsed = "N"
        objTd.PSTUsed = "N"
        objTd.TaxCode = "U"
        objTd.PSTChecked = False

        lstDetailControls.Add(objTd)

        'Hide the PST not used anymore.
        If mdecPSTRate = 0 Then
            usrLine.ctxtTdPST.Visible = False
            ' With no PST rate, the PST box is hidden and its width goes to the account and
            ' description boxes. iWidth adds up how far each later control must shift. If the
            ' account grows by 20 and the description by 30, the description moves 20 and
            ' quantity, amount, tax and GST move 50. maiTdSize needs at least four entries.
            Dim iWidth As Integer = maiTdSize(2) - usrLine.txtTdAccount.Size.Width
            usrLine.txtTdAccount.Size = New Size(maiTdSize(2), usrLine.txtTdAccount.Size.Height)
            usrLine.txtTdDescription.Location = New Point(usrLine.txtTdDescription.Location.X + iWidth, usrLine.txtTdDescription.Location.Y)
            iWidth += maiTdSize(3) - usrLine.txtTdDescription.Size.Width
            usrLine.txtTdDescription.Size = New Size(maiTdSize(3), usrLine.txtTdDescription.Size.Height)
            usrLine.ctxtTdQuantity.Location = New Point(usrLine.ctxtTdQuantity.Location.X + iWidth, usrLine.ctxtTdQuantity.Location.Y)
            usrLine.ctxtTdAmount.Location = New Point(usrLine.ctxtTdAmount.Location.X + iWidth, usrLine.ctxtTdAmount.Location.Y)
            usrLine.cboTdTax.Location = New Point(usrLine.cboTdTax.Location.X + iWidth, usrLine.cboTdTax.Location.Y)
            usrLine.ctxtTdGST.Location = New Point(usrLine.ctxtTdGST.Location.X + iWidth, usrLine.ctxtTdGST.Location.Y)
        End If

        'only allow 50 chars in detail descriptions
        usrLine.txtTdDescription.MaxLength = 50

        ' Quantity keeps three decimals and amount keeps two, both within plus or minus
        ' 99,999,999.
        utlC1.NumberFmt(usrLine.ctxtTdQuantity, 8, 3, -99999999.999D, 99999999.999D)
        utlC1.NumberFmt(usrLine.ctxtTdAmount, 8, 2, -99999999.99D, 99999999.99D)
        utlC1.NumberFmt(usrLine.ctxtTdGST, 8, 2, -99999999.99D, 99999999.999D)
        utlC1.NumberFmt(usrLine.ctxtTdPST, 8, 2, -99999999.99D, 99999999.999D)
        utlC1.NumberFmt(usrLine.ctxtTdTotal, 8, 2, -99999999.99D, 99999999.999D)

        'Set the transaction type drop down
        DetailLoadTransTypeCombo(usrLine.cboTdTransType)

        'Setup the tax 
        usrLine.cboTdTax.AESetup(mgrGXTransactions.GetTaxEvaluationCodeDataTableNew(False, False), True)

        'Specify a default based on Transaction Type
        Select Case cboTransactionType.AEValue
            ' The combo is loaded above from a list filtered by the header type, so the default is
            ' chosen from that header type's detail types.
            Case "D", "R"
                usrLine.cboTdTransType.AEValue = "I"
            Case "B"
                usrLine.cboTdTransType.AEValue = "B"
            Case Else
                usrLine.cboTdTransType.AEValue = "E"
        End Select

        'Set description
        If mintCurrentRow <> 0 Then
            ' Only rows after the first copy the header description. The first row's description
            ' is kept in step by UpdateDescription while it is the only row.
            usrLine.txtTdDescription.Text = cboDescription.Text
        End If

        'Add this row to the control holder
        mlstRows.Add(objTd)

        ' Only edit mode tracks changes through mobjEditDirty; the other modes rely on mblnDirty.
        If mblnEditMode Then
            'Set dirty helper on the line.
            mobjEditDirty.CreateEvents(usrLine)
        End If

#End Region

        AEFormResizeAppendControls(usrLine, mpnlMyPanel)
        AEFormResizeAppendControls(pnlDetail)
        AEFormDoResize()

        ReloadDetailGrid()

        usrLine.Visible = True
        'Set the detail to the new object
        DetailSetCurrentRow(False)

        DetailEnable()
        DetailEnableAddAllLines()

        pnlDetail.ScrollControlIntoView(usrLine)
        pnlDetailColor.SendToBack()
    End Sub
    'Recalains the detail rows 
    Private Sub ReloadDetailGrid()
        Dim iCurY As Integer
        Dim iPrevY As Integer

        iPrevY = pnlDetail.AutoScrollPosition.Y
        ' Scrolling to the top first lets the Top values be set from zero in unscrolled
        ' coordinates. The saved position is restored afterwards.
        pnlDetail.AutoScrollPosition = New Point(0, 0)
        iCurY = pnlDetail.AutoScrollPosition.Y

        ' Lines are stacked in the order of the panel's control collection, which is the order
        ' DetailAddRow added them.
        For Each ctl As Control In pnlDetail.Controls
            If TypeOf ctl Is usrTransactionEditLine Then
                ctl.Top = iCurY
                ctl.Left = 0
                ' Each line overlaps the one above by one pixel. With a height of 25 the tops run
                ' 0, 24, 48. DetailDeleteCurrentRow moves rows up by the same height minus one.
                iCurY += ctl.Height - 1 'these objects bottom border overlaps the top border on the next, could just be a difference on my laptop.
            End If
        Next

        'reset the scroll position, this seems odd, but on larger widths (>1366)
        'it starts at the bottom otherwise (while devbox is usually 1024)
        pnlDetail.AutoScrollPosition = New Point(0, iPrevY)
    End Sub

    Private Sub DetailLoadTransTypeCombo(ByRef ctl As AEDropDownTD)
        ctl.AESetup(mgrGXStatic.StListTansactionDetailType("EN", cboTransactionType.AEValue), True)
    End Sub

#End Region

#Region " Subroutines for Enter/Leave "

    ' Handles detail line control enter events.
    ' Sets the current detail array id and clears the main dirty flag
    Private Sub DetailControl_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Enter events raised during a resize are ignored so layout work does not change the
        ' current row.
        If AEFormIsResizing Then
            'do nothing
            Exit Sub
        End If
        ' Tag holds the row's position in mlstRows, so Tag and list position must stay in step for
        ' the right row to become current.
        mintCurrentRow = CInt(CType(sender, Control).Tag)

        DetailSetCurrentRow(True)
        Me.txtDetailTabOff.TabStop = True
        CType(sender, Control).Focus()

        ' The Add, Delete and Edit buttons share this handler and are matched by control Name, so
        ' renaming them in the line control stops these cases from firing.
        If TypeOf (sender) Is System.Windows.Forms.Button Then
            Select Case CType(sender, System.Windows.Forms.Button).Name
                Case "btnTdAdd"
                    'Set the focus to the trans type
                    mccboTdTransType.Focus()

                    ' Adding a row makes the new row current. tmrFocus then moves focus to it
                    ' after this handler returns.
                    DetailAddRow()

                    'Start the focus timer
                    tmrFocus.Enabled = True 'sets the focus to the newly added row
                Case "btnTdDelete"
                    DetailDeleteDetailsClick()
                Case "btnTdEdit"
                    DetailEditDetailsClick()
            End Select
        End If
    End Sub

#End Region

#Region " DETAIL ARRAY SUBS AND FUNCTIONS "

    Private Function DetailGetNextDetailNo() As Integer
        Dim lAns As Integer

        'return a new detail ID
        If mlstRows.Count = 0 Then
            lAns = 1
        Else
            ' The new id is one more than the last row's id, not the largest id in the list. Ids
            ' 1, 2 and 5 give 6. This must run before the new row is added to mlstRows.
            lAns = mlstRows(mlstRows.Count - 1).RecId + 1
        End If

        'this will normally be unique. Return it
        Return lAns
    End Function

    Private Sub DetailSetCurrentRow(ByVal bCheckCurrent As Boolean, Optional ByVal bAnimation As Boolean = True)
        Static lngTemp As Integer

        ' With bCheckCurrent set, a repeat call for the row that is already current does nothing.
        ' Pass False after rows are added or removed, because the index can stay the same while
        ' the row object at it changes.
        If bCheckCurrent Then
            If lngTemp = mintCurrentRow Then
                Exit Sub
            End If
        End If
        lngTemp = mintCurrentRow

        'SET CURRENT ACTIVE DETAIL CONTROLS
        mccboTdTransType = mlstRows(mintCurrentRow).usrLine.cboTdTransType
        mtxtTdAccount = mlstRows(mintCurrentRow).usrLine.txtTdAccount
        mtxtTdDescription = mlstRows(mintCurrentRow).usrLine.txtTdDescription
        mctxtTdQuantity = mlstRows(mintCurrentRow).usrLine.ctxtTdQuantity
        mctxtTdAmount = mlstRows(mintCurrentRow).usrLine.ctxtTdAmount
        mcboTdTax = mlstRows(mintCurrentRow).usrLine.cboTdTax
        mctxtTdGST = mlstRows(mintCurrentRow).usrLine.ctxtTdGST
        mctxtTdPST = mlstRows(mintCurrentRow).usrLine.ctxtTdPST
        mctxtTdTotal = mlstRows(mintCurrentRow).usrLine.ctxtTdTotal
        mbtnTdEdit = mlstRows(mintCurrentRow).usrLine.btnTdEdit
        mbtnTdDelete = mlstRows(mintCurrentRow).usrLine.btnTdDelete
        mbtnTdAdd = mlstRows(mintCurrentRow).usrLine.btnTdAdd

        'SET CURRENT SELECTED DETAIL ROW
        musrLine = mlstRows(mintCurrentRow).usrLine
        mobjTd = mlstRows(mintCurrentRow)

        ' With bAnimation False, the marker, account button and units label stay where they are.
        If bAnimation Then
            picTdMarker.Location = New Point(1, musrLine.Top + 1)
            btnTdAccount.Location = New Point((mtxtTdAccount.Left + mtxtTdAccount.Width) - btnTdAccount.Width - 1, musrLine.Top + 1)
            ' The floating account button is placed in the tab order directly after the current
            ' account box.
            btnTdAccount.TabIndex = mtxtTdAccount.TabIndex + 1
            lblTdUnits.Location = New Point(mctxtTdQuantity.Left + mctxtTdQuantity.Width + picTdMarker.Width, musrLine.Top + 2)

            If DetailIsContact() Then
                btnTdAccount.Image = My.Resources.Resources.imgButtonContact
            Else
                btnTdAccount.Image = My.Resources.Resources.imgButtonAccount
            End If
        End If

        'we changed the current row, clean up before we draw the changes
        DetailEnableDetailButton()
        DetailEnableAccountButton()

        DetailSetUnits()
    End Sub

    'This will do a look through the total detail lines and make the add button visible on 
    'the last detail row if 1. the account isn't nothing, and 2. the amount isn't 0. This is done
    'to mimic the action when another grid has the focus and the user presses enter.
    Private Sub DetailEnableAddAllLines()
        Dim l1Row As clsTd

        ' Every row but the last always has its Add button hidden, so at most one Add button
        ' shows.
        For Each l1Row In mlstRows
            'So only the last row is evaluated.
            If DirectCast(mlstRows, List(Of clsTd)).IndexOf(l1Row) = mlstRows.Count - 1 Then
                'If its the last row then check the amount because we dont want to add a row with an amount 0.
                If l1Row.Account IsNot Nothing And (l1Row.usrLine.ctxtTdAmount.ValueIsDbNull OrElse CDec(l1Row.usrLine.ctxtTdAmount.Value) <> 0) Then
                    l1Row.usrLine.btnTdAdd.Visible = True
                Else
                    l1Row.usrLine.btnTdAdd.Visible = False
                End If
            Else
                'So if anything but the last row visibility is false.
                l1Row.usrLine.btnTdAdd.Visible = False
            End If

        Next
    End Sub

    Private Sub DetailEnableDetailButton()
        Dim bEnabled As Boolean = False

        'don't enable a button that is invalid
        If mobjTd.Account IsNot Nothing Then
            'disable editing when it's regpay... all other uses of the Account property are either base types or can only change the transtype...
            Select Case mccboTdTransType.AEValue
                ' With an account set, these detail types always allow editing; other types allow
                ' it only when the account uses inventory detail. A row with no account never
                ' shows the Edit button.
                Case "C", "F", "H", "Y" ' client , fee , prepaid
                    bEnabled = True
                Case Else
                    bEnabled = mobjTd.Account.UsesInventoryDetail()
            End Select
        End If

        mbtnTdEdit.Visible = bEnabled
    End Sub

    Private Sub DetailEnableAccountButton()
        'Need to disable the accoutn button if we are view other party or bank branch
        Dim bEnable As Boolean = True

        Select Case mccboTdTransType.AEValue
            ' Rows of these types never show the account button.
            Case "4", "5"   'other party, bank branch
                bEnable = False
        End Select

        btnTdAccount.Visible = bEnable
    End Sub

    Private Sub DetailSetUnits()

        If mobjTd.Account Is Nothing Then
            'clear it
            lblTdUnits.Text = String.Empty
        Else
            lblTdUnits.Text = mobjTd.Account.QuantityLabel
        End If
    End Sub

    Private Sub DetailDeleteAllRows()
        Dim objCtl As Control

        ' The loop runs backwards because removing a control shifts the indexes of those after it.
        For intIndex As Integer = pnlDetail.Controls.Count - 1 To 0 Step -1
            objCtl = pnlDetail.Controls(intIndex)
            If TypeOf (objCtl) Is usrTransactionEditLine Then
                pnlDetail.Controls.Remove(objCtl)
                objCtl.Dispose()
            End If
        Next intIndex
        'Reset mLstRows
        mlstRows = New List(Of clsTd)
        'Add a blank line
        DetailAddRow()
    End Sub

    Private Sub DetailDeleteCurrentRow()
        Dim lngTemp As Integer
        Dim intLineHeight As Integer

        'remove from the array
        mlstRows.RemoveAt(mintCurrentRow)

        'remove from the panel
        'Grab the height for processing on our way down
        intLineHeight = Me.musrLine.Height
        Me.pnlDetail.Controls.Remove(Me.musrLine)
        Me.musrLine.Dispose()
        Me.musrLine = Nothing

        'Loop down the rows resetting the Top variable
        lngTemp = mintCurrentRow
        ' Rows below the removed one move up by its height minus one, matching the overlap in
        ' ReloadDetailGrid. A 25 pixel line moves each later row up 24.
        For L As Integer = lngTemp To mlstRows.Count - 1
            mlstRows(L).usrLine.Top = mlstRows(L).usrLine.Top - intLineHeight + 1
            mlstRows(L).usrLine.SetTabOrder(-10)
            mlstRows(L).usrLine.cboTdTransType.Tag = L
            mlstRows(L).usrLine.txtTdAccount.Tag = L
            mlstRows(L).usrLine.txtTdDescription.Tag = L
            mlstRows(L).usrLine.ctxtTdQuantity.Tag = L
            mlstRows(L).usrLine.ctxtTdAmount.Tag = L
            mlstRows(L).usrLine.cboTdTax.Tag = L
            mlstRows(L).usrLine.ctxtTdGST.Tag = L
            mlstRows(L).usrLine.ctxtTdPST.Tag = L
            mlstRows(L).usrLine.ctxtTdTotal.Tag = L
            mlstRows(L).usrLine.btnTdEdit.Tag = L
            mlstRows(L).usrLine.btnTdDelete.Tag = L
            mlstRows(L).usrLine.btnTdAdd.Tag = L
        Next

        'If we deleted the first/last row then we have to add one.
        If mlstRows.Count = 0 Then
            ' The form always keeps at least one row, since DetailSetCurrentRow indexes mlstRows
            ' directly.
            DetailAddRow()
            Exit Sub
        End If

        'Check to see where we have to bring focus if we deleted the last row.
        If mintCurrentRow > mlstRows.Count - 1 Then
            ' Deleting the last of three rows, index 2, makes index 1 current.
            mintCurrentRow = mlstRows.Count - 1
        End If

        'set the detail to the new object
        DetailSetCurrentRow(False)
        DetailEnableAddAllLines()
    End Sub

#End Region

#Region " FORM EVENTS "

    Private Sub TransactionEdit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Do the initial resize
        AEFormDoResize()

        If mblnFMProSale Then
            'give them the desired result from FMPro... go directly into details
            DetailEditDetailsClick()
        End If

        If mblnEditMode Then
            mgrGXTip.Show(utlMsgBase.Tips.TipEditTransaction, "")
        End If

        If mblnAnalystAppImportMode Then
            If bizContact.CanFocus Then
                bizContact.Focus()
            End If
        End If
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' The flag is set before the prompt and cleared again only when the user cancels.
        mblnClosing = True

        'Global check for the IsDataDirty flags. Trap here for all other edit forms
        If mblnEditMode Then
            ' In edit mode the prompt depends on mobjEditDirty; the other branches use mblnDirty.
            ' Answering No closes without saving.
            If mobjEditDirty.IsDirty Then
                Me.BringToFront()
                Select Case utlMsg.ShowSaveConfirmation()
                    Case Windows.Forms.DialogResult.Cancel
                        mblnClosing = False
                        e.Cancel = True
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        ' A failed save keeps the form open so the entered data is not lost.
                        If Not SaveData() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        mobjEditDirty.IsDirty = False
                        ' DialogResult becomes OK only after a successful save.
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select
            End If
        ElseIf mblnBankImportMode Or mblnAnalystAppImportMode Then
            If mblnDirty Then
                Me.BringToFront()
                Select Case utlMsg.ShowSaveConfirmation()
                    Case Windows.Forms.DialogResult.Cancel
                        mblnClosing = False
                        e.Cancel = True
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        If Not SaveData() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select
            End If
        Else
            If mblnDirty Then
                Me.BringToFront()
                Select Case utlMsg.ShowSaveConfirmation()
                    Case Windows.Forms.DialogResult.Cancel
                        mblnClosing = False
                        e.Cancel = True
                        Exit Sub
                    Case Windows.Forms.DialogResult.Yes
                        If Not SaveData() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select
            End If
        End If

        ' This is reached only when the close goes ahead; every cancel path exits first.
        Unregister()
    End Sub

    Private Sub Form_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        mblnClosed = True
    End Sub

    Private Sub btnNameAddressSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNameAddressSelect.Click
        'The cursor will change to the hourglass while it is running
        Cursor.Current = Cursors.WaitCursor

        Dim objform As New frmContactSelect
        Dim objResult As DialogResult

        'Pick some type
        objResult = objform.ShowDialog(mgrGXStatic.genmContactType.Supplier)
        If objResult = Windows.Forms.DialogResult.OK Then
            UpdateNameAddress(objform.Contact)
        End If
        objform.Dispose()
    End Sub

    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click, btnRecap.Click, btnMemorizeLoad.Click
        'The cursor will change to the hourglass while it is running
        Cursor.Current = Cursors.WaitCursor

        ''''by putting the boolean comparison as the expression, this works as a switch block

        'LOAD MEMORIZED
        Select Case True
            ' Select Case True runs the first case whose test is true, so each button maps to one
            ' action.
            Case sender Is btnMemorizeLoad
                LoadMemorized()
                Exit Sub
            Case sender Is btnRecap
                Recap()
                Exit Sub
            Case sender Is btnEdit
                LaunchEdit()
                Exit Sub
        End Select
    End Sub

    Private Sub SetupCheques(ByVal bTypeCanPrint As Boolean)
        'disable COS header if pref says no print cheques
        If Not mgrGXPreferences.Settings.ShowCheques Then
            bTypeCanPrint = False
        End If

        pnlNameAddress.Visible = bTypeCanPrint
        chkPrint.Visible = bTypeCanPrint

        ' Hidden fields are emptied and printing is unchecked so that no cheque data is kept for a
        ' type that cannot print.
        If Not bTypeCanPrint Then
            'if the name and address lines are hidden
            'then empty those fields explicitly
            ctxtNameAddress.Value = String.Empty
            chkPrint.Checked = False
        Else
            ' When printing is allowed, the remembered check state is restored.
            chkPrint.Checked = mblnPrintChecked
        End If
    End Sub

    Private Sub SetButtons()
        'UPDATE BUTTON TEXT IF NO CHANGES MADE
        If mblnDocSetup Then
            'exit out of the doc setup, no click events enabled
            Exit Sub
        End If
        ' In edit mode Recap is always enabled; in other modes it is enabled only when mblnDirty
        ' is set.
        If mblnEditMode Then
            If mobjEditDirty.IsDirty Then
                btnDone.Text = utlMsg.GetString(1376984228, "", "", "") 'Save
            Else
                btnDone.Text = utlMsg.GetString(-1173633483, "", "", "") 'Close
            End If
            btnRecap.Enabled = True
        Else
            If mblnDirty Then
                btnDone.Text = utlMsg.GetString(1376984228, "", "", "") 'Save
                btnRecap.Enabled = True
            Else
                btnDone.Text = utlMsg.GetString(-1173633483, "", "", "") 'Close
                btnRecap.Enabled = False
            End If
        End If
    End Sub

#Region " C1 Events "

    Private Sub ctxtAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtAmount.Leave
        Dim ctlC1 As C1.Win.C1Input.C1NumericEdit

        ctlC1 = sender
        ' The typed text is pushed into Value so MapToObjects reads what was entered even if the
        ' edit has not committed it yet.
        ctlC1.UpdateValueWithCurrentText()

        MapToObjects(False)
    End Sub

#End Region

#Region " AutoFill Events "

#Region " Description "

    Private Sub cboDescription_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDescription.Enter
        DescriptionEnterLeave(True)
    End Sub

    Private Sub cboDescription_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDescription.Leave
        DescriptionEnterLeave(False)
    End Sub

    Private Sub DescriptionEnterLeave(ByVal bEnter As Boolean)
        'as in register
        Static mstrDescriptionCurrent As String

        If bEnter Then
            mstrDescriptionCurrent = cboDescription.Text
        Else
            'the description itself was changed
            If mstrDescriptionCurrent <> cboDescription.Text Then
                UpdateDescription()
            End If
        End If
    End Sub

#End Region

    Private Sub SetCard(ByVal bCharge As Boolean, ByVal obj As clsGXContacts)
        'SET THE NAME/DESCRIPTION
        If obj Is Nothing Then
            ' With no contact, the description is cleared and the name, address and memo updates
            ' below receive Nothing.
            cboDescription.Text = String.Empty
        Else
            cboDescription.Text = obj.ListName
        End If

        UpdateDescription()
        UpdateNameAddress(obj)
        UpdateMemo(obj)

        'save to be the last selected
        If obj IsNot Nothing Then
            ' Type "R" saves the contact as the last customer; every other type saves it as the
            ' last supplier. Nothing is saved when there is no contact.
            If cboTransactionType.AEValue = "R" Then
                'AR
                mgrGXContacts.SetLastCardString(mgrGXStatic.genmContactType.Customer, obj.ListName)
            Else
                'i used to not save AP...
                'now i'm going to follow the pattern.
                mgrGXContacts.SetLastCardString(mgrGXStatic.genmContactType.Supplier, obj.ListName)
            End If
        End If
    End Sub
#End Region

#End Region

#Region " Updating Form Fields "

    Private Sub UpdateMemo(ByRef obj As clsGXContacts)
        ' The memo is changed only for type "W".
        If cboTransactionType.AEValue = "W" Then
            If obj Is Nothing Then
                ' With no contact, the memo is cleared.
                txtMemo.Value = String.Empty
            Else
                'APPLY PAYROLL REMITTANCE MEMO
                If obj.ContactID = mgrGXPayrollSettings.Settings.CRARemittanceContactID Then
                    txtMemo.agxText = mgrGXPayrollSettings.Settings.AccountNumber
                ElseIf obj.ContactID = mgrGXPayrollSettings.Settings.QuebecRemittanceContactID Then
                    txtMemo.agxText = mgrGXPayrollSettings.Settings.QuebecAccountNumber
                Else
                    'if the user didnt click the button and typed it in wid tabs index on, it's gone.
                    'this is the same format as we print so next load of the memo it will show again
                    If txtMemo.agxText <> String.Empty Then
                        ' For any other contact, the memo is cleared only when it holds one of the
                        ' remittance account numbers, so text the user typed is kept.
                        If txtMemo.agxText = mgrGXPayrollSettings.Settings.AccountNumber Or _
                            txtMemo.agxText = mgrGXPayrollSettings.Settings.QuebecAccountNumber Then
                            txtMemo.agxText = String.Empty
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub UpdateNameAddress(ByRef obj As clsGXContacts)
        If obj Is Nothing Then
            'clear the name
            ctxtNameAddress.Value = String.Empty
        Else
            'get the name
            ctxtNameAddress.Value = obj.ShipTo
        End If
    End Sub

    Private Sub UpdateDescription()
        ' The header description is copied to the line only when there is exactly one row and
        ' memorized data is not in use. With one row, mtxtTdDescription is that row's box.
        If mlstRows.Count = 1 And Not mblnUsingMemorized Then
            'only modify the row if there is only 1 row
            'otherwise, there is no 1:1 relationship
            mtxtTdDescription.Text = cboDescription.Text
        End If
    End Sub

#End Region

End Class
