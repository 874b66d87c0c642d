' Lets the user choose an inventory account for each account of type "I" or "E" and saves those
' choices. Each grid row wraps an account object and marks itself dirty when its shown inventory
' account text changes. Clear and select clicks in the grid change the wrapped account in place.
' OK saves every dirty row. Closing the form another way first offers to save if any row is still
' dirty.
Imports System.ComponentModel

Friend Class frmInventoryIncExpSetup
    Inherits frmBase

    ''' <summary>
    ''' Grid row wrapper around one account. The InventoryAccountString text is stored separately,
    ''' so it must be kept in step with the account's InventoryAccountID.
    ''' </summary>
    Private Class clsGridData
        Implements ComponentModel.INotifyPropertyChanged
        Implements GARDENIA.IAEGridData

        Private mobjAccount As clsGXAccounts = Nothing
        Private mstrInventoryAccountString As String
        Private mblnIsDirty As Boolean = False

        ''' <summary>
        ''' The member names are used as the grid column keys and as PropertyChanged names, so each
        ''' must match a property name exactly.
        ''' </summary>
        Enum menmCols
            AccountID
            Description
            InventoryAccountString
            Dirty
        End Enum

        Public Sub New(ByVal objAccount As clsGXAccounts, ByVal strInventoryAccountString As String)
            mobjAccount = objAccount
            mstrInventoryAccountString = strInventoryAccountString
        End Sub

        Public ReadOnly Property AccountID() As String
            Get
                Return mobjAccount.AccountID
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return mobjAccount.AccountString
            End Get
        End Property

        Public Property InventoryAccountString() As String
            Get
                Return mstrInventoryAccountString
            End Get
            Set(ByVal value As String)
                ' Only a real change raises PropertyChanged, and so only a real change marks the
                ' row dirty.
                If mstrInventoryAccountString <> value Then
                    mstrInventoryAccountString = value
                    NotifyPropertyChanged(menmCols.InventoryAccountString.ToString)
                End If
            End Set
        End Property

        Public Function GetAccount() As clsGXAccounts

            Return mobjAccount

        End Function

        ''' <summary>
        ''' Writes the new ID straight onto the wrapped account, the same object that Save later
        ''' passes to UpdateAccount. If the ID is already the same, nothing changes and the row
        ''' stays clean; for example, clearing a row that has no inventory account does nothing.
        ''' </summary>
        Public Sub UpdateInventoryAccount(ByVal strInventoryAccountID As String, ByVal strInventoryAccountString As String)
            If mobjAccount.InventoryAccountID <> strInventoryAccountID Then
                mobjAccount.InventoryAccountID = strInventoryAccountID
                InventoryAccountString = strInventoryAccountString
            End If
        End Sub

        ''' <summary>
        ''' This grid shows no status column, so no row carries a status.
        ''' </summary>
        Public ReadOnly Property RowStatus As GARDENIA.AEGrid.menmRowStatus Implements GARDENIA.IAEGridData.RowStatus
            Get
                Return GARDENIA.AEGrid.menmRowStatus.None
            End Get
        End Property

        Public Property AEIsRowDirty As Boolean Implements GARDENIA.IAEGridData.AEIsRowDirty
            Get
                Return mblnIsDirty
            End Get
            Set(ByVal value As Boolean)
                mblnIsDirty = False
            End Set
        End Property

        ''' <summary>
        ''' The dirty flag is set before the event is raised, so any handler already sees the row as
        ''' changed.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal strFieldName As String)
            mblnIsDirty = True
            RaiseEvent PropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(strFieldName))
        End Sub

        Public Event PropertyChanged As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

    End Class

    Private WithEvents mlstAccounts As New BindingList(Of clsGridData)
    Private mdicAllAccounts As Dictionary(Of String, clsGXAccounts)
    ''' <summary>
    ''' Starts True and is cleared only once InitializeForm has finished its setup.
    ''' </summary>
    Private mblnLoading As Boolean = True

    ''' <summary>
    ''' The order matters: the account dictionary must be loaded before GetData, because GetData
    ''' looks up descriptions in it, and the data must exist before SetupGrid binds it.
    ''' </summary>
    Public Function InitializeForm() As Boolean

        AESetupBase(Me)
        SetGuiStrings()
        GetInventoryAccounts()
        GetData()
        SetupGrid()
        AESetupResize()

        mblnLoading = False

        Return True

    End Function

    Private Sub SetGuiStrings()

        Me.Text = utlMsg.GetString(-542153065, "", "", "")

        lblInstructions.Text = utlMsg.GetString(-2040665044, "", "", "")

        btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

    End Sub

    Private Sub GetInventoryAccounts()

        mdicAllAccounts = mgrGXAccounts.GetAccountsDictionary

    End Sub

    Private Sub GetData()

        ' The "I" accounts come first and the "E" accounts follow; the row index in the grid
        ' matches the index in mlstAccounts, which the click handlers rely on.
        Dim lstAllAccounts = mgrGXAccounts.GetAccountsByType("I", True)
        lstAllAccounts.AddRange(mgrGXAccounts.GetAccountsByType("E", True))

        For Each objAccount In lstAllAccounts
            mlstAccounts.Add(New clsGridData(objAccount, GetAccountDescription(objAccount.InventoryAccountID)))
        Next

    End Sub

    ''' <summary>
    ''' An empty ID gives empty text. If an ID is not in the cached dictionary, the whole dictionary
    ''' is reloaded once before the lookup, which covers accounts added after the form loaded.
    ''' </summary>
    Private Function GetAccountDescription(strID As String) As String

        If strID = String.Empty Then Return String.Empty

        If Not mdicAllAccounts.ContainsKey(strID) Then GetInventoryAccounts()
        GetAccountDescription = mdicAllAccounts(strID).AccountString

    End Function

    Private Sub SetupGrid()

        With grdAccounts

            .AESetup(True, True)
            .AEAddKeyColumn(clsGridData.menmCols.AccountID.ToString)
            .AEAddColumn(clsGridData.menmCols.Description.ToString, utlMsg.GetString(-278664194, "", "", ""), 300)
            .AEAddColumn(clsGridData.menmCols.InventoryAccountString.ToString, utlMsg.GetString(-1489669602, "", "", ""), 300)
            ' Adds the clear and select buttons on the inventory column, which raise
            ' AECellClearClicked and AECellSelectClicked.
            .AEAddEditorLabel(clsGridData.menmCols.InventoryAccountString.ToString, My.Resources.Resources.imgButtonAccount, True)

            .DataSource = mlstAccounts

        End With

    End Sub

    Private Function GetDropdownAccounts() As List(Of GARDENIA.AEListItemString)

        GetDropdownAccounts = New List(Of GARDENIA.AEListItemString)

        ' Only postable accounts of type "V" are offered, and AddBlankTop adds an empty first
        ' entry.
        For Each objAccount In mgrGXAccounts.GetAccountsByType("V", False).FindAll(Function(x) x.IsPostable)
            GetDropdownAccounts.Add(New GARDENIA.AEListItemString(objAccount.AccountID, objAccount.AccountDropDownString))
        Next

        mgrGXStatic.StSLoadComboApplyOptions(GetDropdownAccounts, mgrGXStatic.genmDropDownOptions.AddBlankTop)

        Return GetDropdownAccounts

    End Function

    Private Function GetChangedRecords() As List(Of clsGridData)

        Return mlstAccounts.ToList.FindAll(Function(x) x.AEIsRowDirty)

    End Function

    Private Function Save() As Boolean

        ' Commits any edit still pending in the focused input control first, so that edit counts
        ' as a change; if the commit fails, nothing is saved.
        If TypeOf Me.ActiveControl Is IAEInputControl AndAlso Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange Then
            glbError.ShowError()
            Return False
        End If

        For Each objData As clsGridData In GetChangedRecords()
            Dim objAccount = objData.GetAccount

            ' Stops at the first failed update. Rows saved before it keep their cleared flags, and
            ' the rest stay dirty, so saving again retries only those.
            If Not mgrGXAccounts.UpdateAccount(objAccount, Nothing) Then
                glbError.ShowError()
                Return False
            End If

            objData.AEIsRowDirty = False
        Next

        Return True

    End Function

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        ' Save has already cleared every dirty flag, so the Closing handler that Close triggers
        ' finds no changes and does not prompt.
        If Save() Then

            Me.DialogResult = DialogResult.OK
            Me.Close()

        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub Form_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Reached by Cancel, by the window's close box, or by OK after a save. The prompt appears
        ' only when unsaved rows remain.
        If GetChangedRecords().Count > 0 Then

            Me.BringToFront()
            Dim mRC As DialogResult = utlMsg.ShowSaveConfirmation()

            Select Case mRC
                Case DialogResult.Cancel
                    e.Cancel = True
                ' If the save fails, e.Cancel keeps the form open with its changes. If it
                ' succeeds, the result becomes OK even though the close began as a cancel.
                Case DialogResult.Yes
                    If Save() = False Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    Me.DialogResult = DialogResult.OK

            End Select
        End If

    End Sub

    ''' <summary>
    ''' e.Index is the bound row index into mlstAccounts, so clearing it resets both the ID and the
    ''' shown text to empty.
    ''' </summary>
    Private Sub grdAccounts_AECellClearClicked(sender As Object, e As GARDENIA.AEIDIndexFieldnameEventArgs) Handles grdAccounts.AECellClearClicked

        mlstAccounts(e.Index).UpdateInventoryAccount(String.Empty, String.Empty)
        grdAccounts.AERefreshEditor()

    End Sub

    Private Sub grdAccounts_AECellSelectClicked(sender As Object, e As GARDENIA.AEIDIndexFieldnameEventArgs) Handles grdAccounts.AECellSelectClicked

        Dim strID = utlControlCmn.SelectAccount(mgrGXStatic.genmAccountSearchType.PostableInventory)

        ' An empty ID from the search dialog leaves the row unchanged.
        If strID <> String.Empty Then
            mlstAccounts(e.Index).UpdateInventoryAccount(strID, GetAccountDescription(strID))
            grdAccounts.AERefreshEditor()
        End If

    End Sub

End Class
