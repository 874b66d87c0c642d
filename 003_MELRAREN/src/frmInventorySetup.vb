' Shows every account returned by mgrGXAccounts.GetAccountsByType("V", True) in a grid so the user
' can set each one's commodity type and unit label, then writes the edited accounts back. GetData
' wraps each account in a clsGridData row inside a BindingList, and SetupGrid binds that list to
' the grid. Edits go straight to the wrapped account objects and mark their rows dirty. Save, OK
' and the closing prompt act only on dirty rows. The detail editor opened per row refreshes that
' row's incomplete-transaction count, which drives its status icon.
Partial Friend Class frmInventorySetup
    Inherits frmBase

#Region " GridData "
    Private Class clsGridData
        Implements System.ComponentModel.INotifyPropertyChanged
        Implements GARDENIA.IAEGridData

        ''' <summary>
        ''' Member names match the row's property names because ToString of each member is used both
        ''' as a grid column key and as the PropertyChanged name, so renaming a member or a property
        ''' without the other breaks the binding.
        ''' </summary>
        Enum menmCols
            RowStatus
            AccountID
            AccountNumber
            AccountCategory
            Description
            DescriptionReport
            ClassCode
            TypeCode
            AgriStabilityCommodityType
            QuantityLabel
            Dirty
        End Enum

        Private mobjAccount As clsGXAccounts = Nothing
        ''' <summary>
        ''' Count of the account's inventory transactions without detail; it is filled in the
        ''' constructor and refreshed only by UpdateTransactions.
        ''' </summary>
        Private mintTransactionsNotCompleted As Integer = Nothing
        Private mblnIsDirty As Boolean = Nothing

        Public Sub New(objAccount As clsGXAccounts)

            mobjAccount = objAccount
            ' The count is queried once per row, so loading the form runs one query for each
            ' account.
            mintTransactionsNotCompleted = mgrGXTransactions.GetCountInventoryWithoutDetail(mobjAccount.AccountID)

        End Sub

#Region " IAEInputControl "
        Public ReadOnly Property AccountID As String
            Get
                Return mobjAccount.AccountID
            End Get
        End Property
        Public ReadOnly Property AccountNumber As Integer
            Get
                Return mobjAccount.AccountNumber
            End Get
        End Property
        Public ReadOnly Property AccountCategory As mgrGXStatic.genmAccountCategory
            Get
                Return mobjAccount.AccountCategory
            End Get
        End Property
        Public ReadOnly Property Description() As String
            Get
                Return mobjAccount.AccountString
            End Get
        End Property
        Public ReadOnly Property DescriptionReport() As String
            Get
                Return mobjAccount.Description
            End Get
        End Property
        Public ReadOnly Property ClassCode As String
            Get
                Return mobjAccount.ClassCode
            End Get
        End Property
        Public ReadOnly Property TypeCode As String
            Get
                Return mobjAccount.TypeCode
            End Get
        End Property
        Public Property AgriStabilityCommodityType() As Integer
            Get
                Return mobjAccount.AgriStabilityCommodityType
            End Get
            Set(ByVal Value As Integer)
                ' Assigning and notifying only on a real change keeps re-entering the same value
                ' from dirtying the row.
                If mobjAccount.AgriStabilityCommodityType <> Value Then
                    mobjAccount.AgriStabilityCommodityType = Value
                    NotifyPropertyChanged(menmCols.AgriStabilityCommodityType.ToString())
                End If
            End Set
        End Property
        Public Property QuantityLabel() As String
            Get
                Return mobjAccount.QuantityLabel
            End Get
            Set(ByVal Value As String)
                If mobjAccount.QuantityLabel <> Value Then
                    mobjAccount.QuantityLabel = Value
                    NotifyPropertyChanged(menmCols.QuantityLabel.ToString())
                End If
            End Set
        End Property
        Public ReadOnly Property RowStatus As GARDENIA.AEGrid.menmRowStatus Implements GARDENIA.IAEGridData.RowStatus
            Get
                ' The row is OK when the commodity type is 0 (blank) or no transactions lack
                ' detail; for example, type 3 with 2 incomplete transactions gives Warning.
                If 1 = If(AgriStabilityCommodityType = Nothing Or mintTransactionsNotCompleted = 0, 1, 0) Then
                    Return GARDENIA.AEGrid.menmRowStatus.OK
                Else
                    Return GARDENIA.AEGrid.menmRowStatus.Warning
                End If
            End Get
        End Property
        Public Sub UpdateTransactions()
            Dim intInvState = mgrGXTransactions.GetCountInventoryWithoutDetail(mobjAccount.AccountID)
            If mintTransactionsNotCompleted <> intInvState Then
                mintTransactionsNotCompleted = intInvState
                ' Raised directly rather than through NotifyPropertyChanged so the grid redraws
                ' the status without marking the row dirty or queuing it for saving.
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(menmCols.RowStatus.ToString()))
            End If
        End Sub
        ''' <summary>
        ''' Returns the same object the setters modify, so Save sends the user's edits without
        ''' copying values back.
        ''' </summary>
        Public Function GetAccount() As clsGXAccounts
            Return mobjAccount
        End Function
        Public Property AEIsRowDirty As Boolean Implements GARDENIA.IAEGridData.AEIsRowDirty
            Get
                Return mblnIsDirty
            End Get
            Set(ByVal value As Boolean)
                mblnIsDirty = Nothing
            End Set
        End Property

        ''' <summary>
        ''' Only the two editable setters call this, so only commodity type and unit label edits
        ''' make a row count as changed.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal strFieldName As String)
            mblnIsDirty = True
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(strFieldName))
        End Sub

#End Region

#Region " INotifyPropertyChanged "
        Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
#End Region

    End Class
#End Region

#Region " Class Variables "
    ''' <summary>
    ''' Because the row class implements INotifyPropertyChanged, the BindingList turns each row's
    ''' PropertyChanged into a ListChanged event that the bound grid uses to refresh.
    ''' </summary>
    Private WithEvents mlstAccounts As New System.ComponentModel.BindingList(Of clsGridData)
    ''' <summary>
    ''' Stays True until InitializeForm has finished building the form.
    ''' </summary>
    Private mblnLoading As Boolean = True
#End Region

#Region " Form Initialization "
    ''' <summary>
    ''' GetData must run before SetupGrid, which binds the filled list, and Enable must run after it
    ''' because it reads the list count; the function always returns True.
    ''' </summary>
    Public Function InitializeForm() As Boolean

        AESetupBase(Me)
        AESetupToolTips(Me, Me.tipController)

        SetGuiStrings()

        GetData()
        SetupGrid()

        Enable()

        AESetupResize()

        mblnLoading = False

        Return True

    End Function

    Private Sub Enable()

        ' With no accounts there is no row to open details for, so the button stays disabled.
        btnEditDetails.Enabled = (mlstAccounts.Count > 0)

    End Sub

    Private Sub SetGuiStrings()

        'Set form caption: "Inventory Commodity Type Selection"
        Me.Text = utlMsg.GetString(1587239564, "", "", "")

        ' Please use this screen to edit commodity type and unit labels on inventory accounts. 
        Me.lblInstructions.Text = utlMsg.GetString(798143447, "", "", "")

        'Ok
        Me.btnOk.Text = utlMsg.GetString(1882883125, "", "", "")

        'Cancel
        Me.btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

        'Edit Inventory Details...
        Me.btnEditDetails.Text = utlMsg.GetString(2013993448, "", "", "")

    End Sub
#End Region

#Region " Grid Setup "

    Private Sub GetData()

        ' Each returned account becomes one grid row in the order the manager returns them.
        For Each objAccount In mgrGXAccounts.GetAccountsByType("V", True)
            mlstAccounts.Add(New clsGridData(objAccount))
        Next

    End Sub

    Private Sub SetupGrid()

        With Me.grdAccounts

            .AESetup(True, True)
            ' AccountID is the grid's row key; it is not shown as an editable column.
            .AEAddKeyColumn(clsGridData.menmCols.AccountID.ToString())

            Dim dicDataSources As New Dictionary(Of Integer, String)
            ' The status column gets a dictionary that maps a status value to its display text.
            dicDataSources.Add(2, utlMsg.GetString(1616084332, "", "", ""))
            .AEAddStatusColumn(clsGridData.menmCols.RowStatus.ToString(), dicDataSources) 'Status

            .AEAddColumn(clsGridData.menmCols.Description.ToString(), utlMsg.GetString(217581358, "", "", ""), 300)                                   'Description
            .AEAddColumn(clsGridData.menmCols.AgriStabilityCommodityType.ToString(), utlMsg.GetString(666793565, "", "", ""), 150)                    'Commodity Type
            .AEAddColumn(clsGridData.menmCols.QuantityLabel.ToString(), utlMsg.GetString(-947792681, "", "", ""), 150)                                'Unit Label

            'Set value lists.
            .AEAddEditorLookup(clsGridData.menmCols.AgriStabilityCommodityType.ToString(), mgrGXStatic.StIList(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, mgrGXStatic.genmDropDownOptions.AddBlankTop))
            .AEAddEditorMemorized(clsGridData.menmCols.QuantityLabel.ToString(), 10, mgrGXAccounts.GetQuantityLabelsAsListItems(True))

            'maps the data to the grid.
            grdAccounts.DataSource = mlstAccounts

        End With

    End Sub

    Private Function GetChangedRecords() As List(Of clsGridData)

        ' The filter returns an empty list when nothing was edited, which lets Form_Closing skip
        ' the save prompt.
        Return mlstAccounts.ToList.FindAll(Function(x) x.AEIsRowDirty)

    End Function

#End Region

#Region " Save/Cancel/Close "
    Private Function Save() As Boolean

        'commits the active grid cell. without this, input format errors might not be detected yet.
        If TypeOf Me.ActiveControl Is IAEInputControl AndAlso Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange() Then
            glbError.ShowError()
            Return False
        End If

        ' Rows are saved one by one and the loop stops at the first failure. Rows saved before it
        ' stay saved and clean, and the rest stay dirty so the closing prompt still sees them.
        For Each objgridData In GetChangedRecords()

            Dim objAccount As clsGXAccounts = objgridData.GetAccount
            If Not mgrGXAccounts.UpdateAccount(objAccount, Nothing) Then
                glbError.ShowError()
                Return False
            Else
                ' Clearing the dirty flag drops the row from GetChangedRecords, so closing after a
                ' full save asks nothing.
                objgridData.AEIsRowDirty = Nothing
            End If

        Next

        'everything saved successfully
        Return True

    End Function

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        ' The form stays open when Save fails, so the user can correct the input and try again.
        If Save() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel
        ' Close still runs Form_Closing, so Cancel with unsaved edits offers the save prompt
        ' instead of discarding them silently.
        Me.Close()

    End Sub

    Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'Check for unsaved changes
        If Me.GetChangedRecords.Count = 0 Then Exit Sub

        'Show the dialog that has three button
        'Yes-save changes, No-do not save and discards all changes, Cancel-Not save and do not close
        Me.BringToFront()
        ' Any other answer, such as No, falls through and lets the form close without saving.
        Select Case utlMsg.ShowSaveConfirmation()
            Case System.Windows.Forms.DialogResult.Cancel
                'No closing, No saving
                e.Cancel = True

            Case System.Windows.Forms.DialogResult.Yes
                If Not Save() Then
                    ' A failed save cancels the close so the remaining dirty rows are not lost.
                    e.Cancel = True
                    Exit Sub
                End If

                'Save OK, continue to close
                Me.DialogResult = Windows.Forms.DialogResult.OK

        End Select

    End Sub
#End Region

    Private Sub btnEditDetails_Click(sender As Object, e As EventArgs) Handles btnEditDetails.Click

        ' Opens details for the grid's currently selected row index.
        EditDetails(grdAccounts.AEGetSelectedIndex)

    End Sub

    Private Sub grdAccounts_AERowDoubleClicked(sender As Object, e As GARDENIA.AEIDIndexEventArgs) Handles grdAccounts.AERowDoubleClicked

        EditDetails(e.Index)

    End Sub

    ''' <summary>
    ''' Runs the detail editor modally for one account, then refreshes that row's status.
    ''' </summary>
    Private Sub EditDetails(intIndex As Integer)

        Dim gridItem = mlstAccounts(intIndex)
        If gridItem Is Nothing Then Exit Sub

        ' The Using block disposes the dialog however it ends, including the early exit when it
        ' fails to initialize.
        Using frm As New frmInventoryDetailEdit
            If Not frm.InitializeForm(gridItem.AccountID) Then
                glbError.ShowError()
                Exit Sub
            End If
            frm.ShowDialog()
        End Using

        ' This runs once the dialog has been shown and closed, whatever result it returned,
        ' because details may have been entered that change the incomplete count.
        gridItem.UpdateTransactions()

    End Sub

End Class
