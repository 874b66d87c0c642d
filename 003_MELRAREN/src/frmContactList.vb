' Shows every contact in a read-only grid with its receivable and payable balance, and lets the
' user add, edit, merge and delete contacts or start an import. InitializeForm builds the grid,
' loads mlstContacts from mgrGXContacts and fills one row per contact, in list order.
' Contact-modified broadcasts from the observer rebuild the list and grid and keep the selection.
' The action handlers first load the selected row's contact into mobjContact through SetContact.
' In year-end or accountant mode the form allows history edits only: delete and merge are turned
' off.
Imports System.ComponentModel

Friend Class frmContactList
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Balances are read once when the form is created and are keyed by contact ID. Only the merge
    ''' handler reloads them, so RefreshData shows new contacts against these older balances, and a
    ''' contact with no entry shows zero in both columns.
    ''' </summary>
    Private mdicBalances As Dictionary(Of String, clsGXContactBalance) = mgrGXBalances.GetContactBalances
    ''' <summary>
    ''' The contact picked by SetContact from the current row; Edit, Delete and merge act on it, and
    ''' the Contact property returns it.
    ''' </summary>
    Private mobjContact As clsGXContacts
    ''' <summary>
    ''' Grid rows are added in this list's order, and the last-name-first handler relies on row
    ''' positions matching list positions after sorting.
    ''' </summary>
    Private mlstContacts As List(Of clsGXContacts)
    ''' <summary>
    ''' When Personal, FormatGrid makes the name column wide and adds the two balance columns as
    ''' narrow, untitled string columns instead of currency columns.
    ''' </summary>
    Private mintContactType As mgrGXStatic.genmContactType
    ''' <summary>
    ''' Set by EnableYearEnd; it keeps Delete off in Enable and selects the history caption for
    ''' Edit.
    ''' </summary>
    Private mblnYERestrict As Boolean = False
    ''' <summary>
    ''' Column indexes, in the order FormatGrid adds the columns; ContactID and DescriptionSearch
    ''' are the first two, both 10 wide with no caption.
    ''' </summary>
    Public Enum menmCols
        ContactID
        DescriptionSearch
        FullName
        ARBalance
        APBalance
    End Enum
    ''' <summary>
    ''' IDs given to the import menu items and matched again in btnImport_AEMenuClicked.
    ''' </summary>
    Public Enum menmImportMenu
        Quickbooks = 1
        Simply = 2
        Email = 3
    End Enum
    ''' <summary>
    ''' Stays True until InitializeForm finishes, so setting the checkbox in MapToForm does not save
    ''' preferences or reorder the grid.
    ''' </summary>
    Private mblnLoading As Boolean = True

#Region "Register/Refresh"
    ''' <summary>
    ''' Subscribes to observer broadcasts; the Closing handler calls UnRegister so a closed form
    ''' stops receiving them.
    ''' </summary>
    Private Sub Register()
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData
    End Sub

    Private Sub UnRegister()
        RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData
    End Sub

    ''' <summary>
    ''' The sender carries the message enum, not an object; only iContactsModified starts a reload.
    ''' </summary>
    Private Sub RefreshData(ByVal Sender As System.Object, ByVal Args As ObserverEventArgs)
        Dim enmModified As mgrGXObserver.enmObserverMessages = CType(Sender, mgrGXObserver.enmObserverMessages)
        Select Case enmModified
            Case Is = mgrGXObserver.enmObserverMessages.iContactsModified
                Call RefreshData()
        End Select
    End Sub

    ''' <summary>
    ''' Saves the selected contact ID only when the filter leaves rows visible, then rebuilds the
    ''' list and grid and reselects it. If that contact no longer exists, the selection FillGrid
    ''' made is kept.
    ''' </summary>
    Public Sub RefreshData()
        Dim strContactID As String = String.Empty
        If flxMain.agxGetFilterRows > 0 Then
            strContactID = flxMain.Item(flxMain.Row, menmCols.ContactID)
        End If
        'Refresh Data
        mlstContacts.Clear()
        Call GetData()

        'Fill Grid
        Call FillGrid()
        If strContactID <> String.Empty Then
            Call SelectEdited(strContactID)
        End If
    End Sub
#End Region

#Region " AE Project Required Property/Functions "
    Public ReadOnly Property Contact() As clsGXContacts

        Get
            Return (mobjContact)

        End Get

    End Property

    ''' <summary>
    ''' Columns must exist before GetData and FillGrid write into them. EnableYearEnd runs after
    ''' FillGrid's call to Enable, so its disabling of Delete is not undone. mblnLoading is cleared
    ''' last.
    ''' </summary>
    Private Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Call AESetupBase(Me)
        Call flxMain.agxSetFilter(lblFilter, txtFilter, menmCols.DescriptionSearch, -1)
        Call SetupControls()
        Call MapToForm()
        Call FormatGrid()
        Call GetData()
        Call FillGrid()
        Call Register()
        Call EnableYearEnd()
        Call AESetupResize()
        mblnLoading = False
        Return (True)

    End Function
    ''' <summary>
    ''' Fills the import drop-down; each item's ID is a menmImportMenu value.
    ''' </summary>
    Private Sub SetupControls()
        Dim aList As New List(Of GARDENIA.AEListItemInteger)
        aList.Add(New GARDENIA.AEListItemInteger(menmImportMenu.Quickbooks, utlMsg.GetString(394220669, "", "", "")))
        aList.Add(New GARDENIA.AEListItemInteger(menmImportMenu.Simply, utlMsg.GetString(-1282139860, "", "", "")))
        aList.Add(New GARDENIA.AEListItemInteger(menmImportMenu.Email, utlMsg.GetString(605150031, "", "", "")))
        btnImport.AESetup(aList)

    End Sub
    Private Sub MapToForm()
        chkShowContactsLastNameFirst.AEValue = mgrGXPreferences.Settings.ShowContactsLastNameFirst
    End Sub
    ''' <summary>
    ''' With no dividing date the buttons stay as they are. With a dividing date set, or in
    ''' accountant mode, Delete and Merge are disabled and Edit is relabelled. Enable never turns
    ''' Merge back on.
    ''' </summary>
    Private Sub EnableYearEnd()
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet, mgrGXStatic.genmApplicationMode.Accountant
                btnDelete.Enabled = False
                btnMerge.Enabled = False
                btnEdit.Text = utlMsg.GetString(-1906544130, "", "", "") 'Edit History...
                mblnYERestrict = True
            Case Else
        End Select

    End Sub

#End Region

#Region " Event Handlers "
    '*********************************************************************************
    '* Grid Events
    '*********************************************************************************
    Private Sub flxMain_agxAfterFilter() Handles flxMain.agxAfterFilter
        Call Enable()
    End Sub
    Private Sub flxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxMain.DoubleClick
        Call Edit()
    End Sub
    '*********************************************************************************
    '* Button Events
    '*********************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Call Add()
        flxMain.Focus()

    End Sub
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Call Edit()
        flxMain.Focus()
    End Sub
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Call Delete()
        flxMain.Focus()

    End Sub

#End Region

#Region "FillGrid"
    ''' <summary>
    ''' Replaces the list reference instead of filling the existing list.
    ''' </summary>
    Private Sub GetData()
        mlstContacts = mgrGXContacts.GetListAll
    End Sub
    Private Sub FormatGrid()
        With flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            If glbCulture.IsFrench Then
                ' French captions need a header row twice as tall.
                .Rows(0).HeightDisplay *= 2
            End If
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            If mintContactType = mgrGXStatic.genmContactType.Personal Then
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(429324785, "", "", ""), 2000, True)
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            Else
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(429324785, "", "", ""), 250, True)

                .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1123789915, "", "", ""), 80, True)
                .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1123722265, "", "", ""), 80, True)

            End If
        End With
    End Sub
    ''' <summary>
    ''' Redraw is paused while rows are added. Then the first cell is selected, the current filter
    ''' text is applied again, and Enable sets the buttons from the rows still visible.
    ''' </summary>
    Private Sub FillGrid()
        flxMain.agxRedrawOff()
        flxMain.agxClearRows()
        For Each objContact As clsGXContacts In mlstContacts
            flxMain.agxAddRow()
            Call FillGrid(flxMain.agxLastRow, objContact)
        Next objContact
        flxMain.agxRedrawOn()
        flxMain.agxSelect(0, 0, False)
        flxMain.agxApplyFilter()
        Call Enable()
    End Sub
    ''' <summary>
    ''' Writes one contact into a row. The hidden search column joins name and both balances with
    ''' commas, so filter text can match amounts: ListName "Lee", receivable 12.5, payable 0 gives
    ''' "Lee,12.5,0", with the decimals formatted for the current culture. Payable includes credits.
    ''' </summary>
    Private Sub FillGrid(ByVal intRow As Integer, ByVal obj As clsGXContacts)
        'get the balance
        Dim strFulLName As String
        Dim decReceivable As Decimal = 0
        Dim decPayable As Decimal = 0
        If mdicBalances.ContainsKey(obj.ContactID) Then
            decReceivable = mdicBalances(obj.ContactID).ReceivableBalance
            decPayable = mdicBalances(obj.ContactID).PayableBalanceIncludingCredits
        End If
        strFulLName = obj.ListName & "," & decReceivable & "," & decPayable
        'fill grid
        With flxMain
            .Item(intRow, menmCols.ContactID) = obj.ContactID.ToString
            .Item(intRow, menmCols.DescriptionSearch) = strFulLName
            .Item(intRow, menmCols.FullName) = obj.ListName
            .Item(intRow, menmCols.ARBalance) = decReceivable
            .Item(intRow, menmCols.APBalance) = decPayable
        End With
    End Sub

#End Region

#Region " Detail "
    '*********************************************************************************
    '* Enable Controls based on existance of Rows
    '*********************************************************************************
    Public Sub Enable()

        If flxMain.agxGetFilterRows > 0 Then
            btnEdit.Enabled = True
            btnDelete.Enabled = If(mblnYERestrict, False, True)
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Loads the full contact by the row's ID and records the row's displayed name as the last card
    ''' string for this contact type.
    ''' </summary>
    Private Function SetContact() As clsGXContacts
        mobjContact = mgrGXContacts.GetContact(flxMain.Item(flxMain.Row, menmCols.ContactID))
        mgrGXContacts.SetLastCardString(mintContactType, flxMain.Item(flxMain.Row, menmCols.FullName))
        Return mobjContact
    End Function
    ''' <summary>
    ''' This screen can edit history during the yearend process. So the current application mode is not checked when editing history.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Edit()
        If flxMain.agxGetFilterRows = 0 Then Exit Sub
        Dim objContactEdit As New frmContactEdit
        Dim objForm As New Form
        Dim blnFound As Boolean = False
        Call SetContact()
        Call glbError.ClearError()
        ' The edit form is initialised before the modal check, so a failure shows the error and
        ' opens nothing.
        If objContactEdit.InitializeForm(mobjContact.ContactID) = False Then Call glbError.ShowError() : Exit Sub
        If Modal Then
            ' Modal: on OK the list is rebuilt and the edited contact is selected again.
            If objContactEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Call RefreshData()
                Call SelectEdited(objContactEdit.Contact.ContactID)
            End If
        Else
            ' Non-modal: an open edit window is found by form name and by a Tag holding the
            ' contact ID, and is brought forward instead of opening a second window.
            For Each objForm In MdiParent.MdiChildren
                If objForm.Name = "frmContactEdit" Then
                    If CStr(objForm.Tag) = mobjContact.ContactID.ToString Then
                        objForm.Activate() : blnFound = True
                    End If
                End If
            Next
            If blnFound = False Then
                Call glbError.ClearError()
                If objContactEdit.InitializeForm(mobjContact.ContactID) = False Then Call glbError.ShowError() : Exit Sub
                ' Tag stores the contact ID so a later Edit on the same contact finds this window.
                objContactEdit.Tag = mobjContact.ContactID.ToString
                Call utlForm.SetFormProperties(objContactEdit, MdiParent)
                objContactEdit.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Modal: on OK the filter is cleared before the refresh, so the new contact is visible and
    ''' SelectEdited can find it. The non-modal path does not refresh here.
    ''' </summary>
    Private Sub Add()
        Dim objContactEdit As New frmContactEdit
        If objContactEdit.InitializeForm() = False Then glbError.ShowError() : Exit Sub
        If Modal Then
            If objContactEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                flxMain.agxClearFilter()
                Call RefreshData()
                Call SelectEdited(objContactEdit.Contact.ContactID)
            End If
        Else
            Call utlForm.SetFormProperties(objContactEdit, MdiParent)
            objContactEdit.Show()
        End If
    End Sub
    ''' <summary>
    ''' Compares the ID text in each row; if more than one row matches, the last one wins; no match
    ''' leaves the selection as it is.
    ''' </summary>
    Private Sub SelectEdited(ByVal strContactID As String)
        For intRow As Integer = flxMain.agxFirstRow To flxMain.agxLastRow
            If CStr(flxMain.Item(intRow, menmCols.ContactID)) = strContactID Then
                flxMain.agxSelect(intRow, menmCols.FullName, True)
            End If

        Next intRow
    End Sub

    ''' <summary>
    ''' Confirms first, and refuses while an edit window for the same contact is open, which it
    ''' activates instead. After a successful delete, only the contact's list entry and the current
    ''' row are removed, without a full reload; then the filter is applied again.
    ''' </summary>
    Private Sub Delete()
        If utlMsg.ShowConfirmation(-948539158, "", "", "") = Windows.Forms.DialogResult.No Then Exit Sub
        Call SetContact()
        Dim objForm As New Form
        If MdiParent IsNot Nothing Then
            For Each objForm In MdiParent.MdiChildren
                If objForm.Name = "frmContactEdit" Then
                    ' Matched through the edit form's Contact property, not its Tag, so windows
                    ' opened from Add are also found.
                    If CType(objForm, frmContactEdit).Contact.ContactID = mobjContact.ContactID Then
                        Call utlMsg.ShowErrorMessage(1542780366, "", "")
                        objForm.Activate() : Exit Sub
                    End If
                End If
            Next objForm
        End If

        If mgrGXContacts.DeleteContact(mobjContact) = False Then glbError.ShowError() : Exit Sub
        Call mlstContacts.Remove(mobjContact)
        flxMain.Rows.Remove(flxMain.Row)
        flxMain.agxApplyFilter()
        Call Enable()

    End Sub

#End Region
    ''' <summary>
    ''' Removes the observer handler so broadcasts no longer reach this form after it closes.
    ''' </summary>
    Private Sub CardList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Call UnRegister()
    End Sub

    ''' <summary>
    ''' Reads mblnYERestrict, so Edit shows the history caption only if EnableYearEnd has already
    ''' run.
    ''' </summary>
    Private Sub FillFrenchCaptions(sender As Object, e As System.EventArgs) Handles Me.Load
        Text = utlMsg.GetString(1773862409, "", "", "")
        chkShowContactsLastNameFirst.Text = utlMsg.GetString(-530230468, "", "", "")
        btnAdd.Text = utlMsg.GetString(-1795630370, "", "", "")
        btnEdit.Text = If(mblnYERestrict, utlMsg.GetString(-1906544130, "", "", ""), utlMsg.GetString(-1348542515, "", "", ""))
        btnDelete.Text = utlMsg.GetString(-637737872, "", "", "")
        btnMerge.Text = utlMsg.GetString(-862097563, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
        btnImport.Text = utlMsg.GetString(1944376462, "", "", "")
    End Sub

    ''' <summary>
    ''' Nothing happens when no row is visible. After a merge that is not cancelled, the source row
    ''' is removed and the target contact is selected.
    ''' </summary>
    Private Sub btnMerge_Click(sender As System.Object, e As System.EventArgs) Handles btnMerge.Click
        If flxMain.agxGetFilterRows = 0 Then Exit Sub
        Dim objFrm As New frmContactMerge
        objFrm.MergeFromContact = SetContact()
        If objFrm.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Call mlstContacts.Remove(mobjContact)
            flxMain.Rows.Remove(flxMain.Row)
            flxMain.agxApplyFilter()
            Call Enable()
            Call SelectEdited(objFrm.MergeToContactID)
            'set current card
            SetContact()
            ' The merge changes balances; they are reloaded and the target row is rewritten with
            ' the new amounts.
            mdicBalances = mgrGXBalances.GetContactBalances()
            FillGrid(flxMain.Row, mobjContact)
        End If

    End Sub

#Region "AE Modified"
    ''' <summary>
    ''' Saves the setting on a clone of the preferences, reloads and sorts the contacts, and
    ''' rewrites the existing rows in place, so row i receives the i-th sorted contact.
    ''' </summary>
    Private Sub chkShowContactsLastNameFirst_AEModified(sender As System.Object, e As System.EventArgs) Handles chkShowContactsLastNameFirst.AEModified
        If mblnLoading = False Then
            Dim objPreferences As clsGXPreferences = mgrGXPreferences.Settings.Clone
            objPreferences.ShowContactsLastNameFirst = chkShowContactsLastNameFirst.AEValue
            mgrGXPreferences.UpdatePreferences(objPreferences, False)
            GetData()
            mlstContacts.Sort()
            'set the Grid
            Dim intListPosition As Integer = 0
            For intRow As Integer = flxMain.agxFirstRow To flxMain.agxLastRow
                Call FillGrid(intRow, mlstContacts.Item(intListPosition))
                intListPosition += 1
            Next
        End If
    End Sub

#End Region

#Region "menus"
    ''' <summary>
    ''' Each import item opens no screen itself; it broadcasts a launch message with the import
    ''' kind.
    ''' </summary>
    Private Sub btnImport_AEMenuClicked(sender As System.Object, e As GARDENIA.AEListItemIntegerEventArgs) Handles btnImport.AEMenuClicked
        Select Case e.ListItem.ID
            Case menmImportMenu.Quickbooks
                Call mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iLaunchScreen, mgrGXObserver.enmObserverLaunch.ImportQuickbooks)
            Case menmImportMenu.Simply
                Call mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iLaunchScreen, mgrGXObserver.enmObserverLaunch.ImportSimply)
            Case menmImportMenu.Email
                Call mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iLaunchScreen, mgrGXObserver.enmObserverLaunch.ImportEmail)
            Case Else
        End Select
    End Sub

#End Region

End Class
