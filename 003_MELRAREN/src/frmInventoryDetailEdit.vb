' Shows an editing grid of the transaction details for one account and fiscal year, and lets the
' user change only each detail's inventory transaction type and Agri-stability commodity. LoadGrid
' fills a BindingList of clsGridData wrappers, and the grid binds to it. An edit writes straight
' into the wrapped detail object and marks the row dirty, and the list's change event switches the
' form into edit mode. Save, reached from Apply or from the close prompt, passes each dirty detail
' to mgrGXTransactions.UpdateTransactionDetail. Edit mode locks the account and fiscal year
' pickers so the grid cannot be reloaded over unsaved rows.
Option Explicit On
Option Strict On
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports C1.Win.C1FlexGrid
Imports GARDENIA
Friend Class frmInventoryDetailEdit
    Inherits frmBase
    Implements IAEForm

#Region "Variables"
    ''' <summary>
    ''' Row adapter for the grid: read-only columns come from the transaction or the detail, and the
    ''' two editable columns write through to the detail object it holds.
    ''' </summary>
    Private Class clsGridData
        Implements INotifyPropertyChanged
        Implements IAEGridData

        Private mobjT As clsGXTransactions = Nothing
        Private mobjTD As clsGXTransactionDetails = Nothing

        ''' <summary>
        ''' Set by NotifyPropertyChanged on any real edit and read by GetChangedRecords to decide
        ''' which rows Save sends.
        ''' </summary>
        Private mblnIsDirty As Boolean = False   'last change
        Public Sub New(ByVal objT As clsGXTransactions,
                       ByVal objTD As clsGXTransactionDetails)
            mobjT = objT
            mobjTD = objTD
        End Sub

        ''' <summary>
        ''' The enum names double as grid column field names, so each must match a property name
        ''' here for binding to work.
        ''' </summary>
        Public Enum menmCols
            TransactionDetailID
            AuditNumber
            TransactionDate
            Description
            InventoryTransactionType
            AgriStabilityCommodityID
            QuantitySigned
            AmountSigned
            Dirty
        End Enum
        Public ReadOnly Property TransactionDetailID As String
            Get
                Return mobjTD.TransactionDetailID
            End Get
        End Property

        Public ReadOnly Property AuditNumber As String
            Get
                ' Prefixes the audit number, so 1234 shows as "#1234".
                Return "#" & mobjT.AuditNumber.ToString
            End Get
        End Property

        Public ReadOnly Property TransactionDate As String
            Get
                ' The "d" format gives the short date pattern of the current culture.
                Return mobjT.TransactionDate.ToString("d")
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return mobjTD.Description
            End Get
        End Property

        Public ReadOnly Property QuantitySigned As System.Decimal
            Get
                Return mobjTD.QuantitySigned
            End Get
        End Property

        Public ReadOnly Property AmountSigned As System.Decimal
            Get
                Return mobjTD.AmountSigned
            End Get
        End Property

        Public Property InventoryTransactionType As String
            Get
                Return mobjTD.InventoryTransactionType
            End Get
            Set(value As String)
                ' Assigning the value the row already has does nothing, so re-selecting the same
                ' lookup entry neither dirties the row nor puts the form in edit mode.
                If Not mobjTD.InventoryTransactionType = value Then
                    mobjTD.InventoryTransactionType = value
                    NotifyPropertyChanged(menmCols.InventoryTransactionType.ToString)
                End If
            End Set
        End Property

        Public Property AgriStabilityCommodityID As String
            Get
                Return mobjTD.AgriStabilityCommodityID
            End Get
            Set(value As String)
                If Not mobjTD.AgriStabilityCommodityID = value Then
                    mobjTD.AgriStabilityCommodityID = value
                    NotifyPropertyChanged(menmCols.AgriStabilityCommodityID.ToString)
                End If
            End Set
        End Property

        Public Function GetTransaction() As clsGXTransactions
            Return mobjT
        End Function

        Public Function GetTransactionDetail() As clsGXTransactionDetails
            Return mobjTD
        End Function

        ''' <summary>
        ''' This grid shows no status column, so no row carries a status.
        ''' </summary>
        Public ReadOnly Property RowStatus As GARDENIA.AEGrid.menmRowStatus Implements GARDENIA.IAEGridData.RowStatus
            Get
                Return GARDENIA.AEGrid.menmRowStatus.None
            End Get
        End Property

        ''' <summary>
        ''' Assigning any value clears the flag, so only NotifyPropertyChanged can set it. Save
        ''' depends on this to clear a row once it has been written.
        ''' </summary>
        Public Property AEIsRowDirty As Boolean Implements IAEGridData.AEIsRowDirty
            Get
                Return mblnIsDirty
            End Get
            Set(ByVal Value As Boolean)
                mblnIsDirty = False
            End Set
        End Property

        Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' Raising PropertyChanged makes the owning BindingList raise ListChanged, which
        ''' mlstDetails_ListChanged uses to enter edit mode.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal strFieldName As String)
            mblnIsDirty = True
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(strFieldName))
        End Sub
    End Class

    ''' <summary>
    ''' WithEvents lets mlstDetails_ListChanged react both to row edits and to the Clear and Add
    ''' calls in LoadGrid.
    ''' </summary>
    Private WithEvents mlstDetails As New BindingList(Of clsGridData)
    Private mstrDefaultAccountId As String = String.Empty
    ''' <summary>
    ''' True until Initialize finishes, so picker events raised during setup do not reload the grid.
    ''' </summary>
    Private mblnLoading As Boolean = True
    ''' <summary>
    ''' True while LoadGrid rebuilds the list, so its Clear and Add calls are not taken for user
    ''' edits.
    ''' </summary>
    Private mblnGridLoading As Boolean = True
    ''' <summary>
    ''' Set only by the overload that takes an account. In that mode the account picker is read-only
    ''' and is not opened on Shown.
    ''' </summary>
    Private mblnOneAccount As Boolean = False

    Private mblnEditing As Boolean = False

#End Region

#Region "Initialize"
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Return Initialize()
    End Function
    ''' <summary>
    ''' Fixes the form to one account, which MapToForm then puts into the picker.
    ''' </summary>
    Public Function InitializeForm(ByVal strDefaultAccountId As String) As Boolean
        mstrDefaultAccountId = strDefaultAccountId
        mblnOneAccount = True
        Return Initialize()
    End Function

    Private Function Initialize() As Boolean
        AESetupBase(Me)
        AESetupToolTips(Me, tipController)

        SetGuiStrings()
        SetControls()
        SetEditMode()
        SetupGrid()
        ' MapToForm runs after SetControls has set up the picker, and LoadGrid after MapToForm,
        ' because LoadGrid reads the account from the picker.
        MapToForm()

        LoadGrid()

        AESetupResize()
        mblnLoading = False
        Return True
    End Function
    Private Sub frmInventoryDetailEdit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' In free-account mode the user is asked for an account once the form is visible. The
        ' choice reaches LoadGrid through bizAccount_AEItemSelected.
        If Not mblnOneAccount Then
            ' Show the Add Account Dialog that was replaced by the new Account Selector
            bizAccount.AEShowPicker()
        End If
    End Sub

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-831124214, "", "", "") 'frmInventoryDTLEdit
        lblAccountLabel.Text = utlMsg.GetStringAddColon(217581358, "")
        lblFiscalYearLabel.Text = utlMsg.GetStringAddColon(1996995240, "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
        btnApply.Text = utlMsg.GetString(-476854270, "", "", "")
        btnDiscard.Text = utlMsg.GetString(-164264924, "", "", "")
        btnEditGrades.Text = utlMsg.GetString(164639148, "", "", "") 'btnEditGrades
    End Sub

    Private Sub SetControls()
        If mblnOneAccount Then
            bizAccount.AESetupReadOnly()
        Else
            ' In free-account mode the picker is set up to search postable inventory accounts.
            bizAccount.AESetup(mgrGXStatic.genmAccountSearchType.PostableInventory, False)
        End If
        cboFiscalYear.AESetup()
    End Sub


    Private Sub MapToForm()
        bizAccount.AEValue = mstrDefaultAccountId
    End Sub

    Private Sub SetupGrid()
        With grdAccounts
            .AESetup(True, True)
            .AEHideFind()

            ' TransactionDetailID is the key column that identifies each row.
            .AEAddKeyColumn(clsGridData.menmCols.TransactionDetailID.ToString)

            .AEAddColumn(clsGridData.menmCols.AuditNumber.ToString, "#", 70)
            .AEAddColumn(clsGridData.menmCols.TransactionDate.ToString, utlMsg.GetString(1482860233, "", "", ""), 80)
            .AEAddColumn(clsGridData.menmCols.Description.ToString, utlMsg.GetString(-1203825117, "", "", ""), 200)
            .AEAddColumn(clsGridData.menmCols.InventoryTransactionType.ToString, utlMsg.GetString(-1534138801, "", "", ""), 140)
            .AEAddColumn(clsGridData.menmCols.AgriStabilityCommodityID.ToString, utlMsg.GetString(-1216221014, "", "", ""), 320) 'Agri-stability Commodity ID
            .AEAddColumn(clsGridData.menmCols.QuantitySigned.ToString, utlMsg.GetString(795869968, "", "", ""), 100, GARDENIA.AEGrid.menmColumnFormats.Decimal_AmountSigned)
            .AEAddColumn(clsGridData.menmCols.AmountSigned.ToString, utlMsg.GetString(-340134241, "", "", ""), 100, GARDENIA.AEGrid.menmColumnFormats.Currency_AmountSigned)

            .AEAddEditorHyperlink(clsGridData.menmCols.AuditNumber.ToString)

            .AEAddEditorLookup(clsGridData.menmCols.InventoryTransactionType.ToString,
            mgrGXStatic.StSList(mgrGXStatic.genmSStatic.InventoryTransactionType,
            mgrGXStatic.genmDropDownOptions.AddBlankTop, False))

            ' The commodity lookup starts empty. LoadCommoditiesDropdown fills it once an account
            ' is known, because the choices depend on the account.
            .AEAddEditorLookup(clsGridData.menmCols.AgriStabilityCommodityID.ToString,
            New List(Of GARDENIA.AEListItemString))
        End With
    End Sub


    Private Sub LoadGrid()
        ' With no account chosen the grid and lookup are left as they are.
        If bizAccount.AEValue <> String.Empty Then
            mblnGridLoading = True
            mlstDetails.Clear()

            For Each objTD As clsGXTransactionDetails In mgrGXTransactions.GetDetailsListByAccountIDAndFiscalYear(bizAccount.AEValue,
                                                                                                               cboFiscalYear.AEGetFiscalYear(),
                                                                                                               True)
                ' Each detail is paired with its parent transaction, which supplies the audit
                ' number and date.
                mlstDetails.Add(New clsGridData(objTD.GetTransaction, objTD))
            Next
            LoadCommoditiesDropdown()

            grdAccounts.DataSource = mlstDetails
            mblnGridLoading = False
        End If
    End Sub

    Private Sub LoadCommoditiesDropdown()
        ' The choices come from the account's commodity type and the account ID.
        Dim list As List(Of GARDENIA.AEListItemString) = mgrGXAgriStability.GetCommoditiesAsListItems(bizAccount.AEGetAccount().AgriStabilityCommodityType, bizAccount.AEValue, True)
        grdAccounts.AESetEditorLookup(clsGridData.menmCols.AgriStabilityCommodityID.ToString, list)
    End Sub


#End Region

#Region "Save"
    ''' <summary>
    ''' Works on a snapshot from ToList, so the result does not change as Save clears flags.
    ''' </summary>
    Private Function GetChangedRecords() As List(Of clsGridData)
        Return Me.mlstDetails.ToList.FindAll(
                Function(x)
                    Return x.AEIsRowDirty
                End Function
                )
    End Function

    Private Function Save() As Boolean
        Dim objTD As clsGXTransactionDetails
        ' Rows are saved one at a time. On the first failure the error is shown and the loop
        ' stops: rows already saved stay clean, and the failed and later rows stay dirty for
        ' another try.
        For Each objGridData As clsGridData In GetChangedRecords()
            objTD = objGridData.GetTransactionDetail()
            If Not mgrGXTransactions.UpdateTransactionDetail(objTD) Then
                glbError.ShowError()
                Return False
            End If
            objGridData.AEIsRowDirty = False
        Next
        Return True
    End Function
#End Region

#Region "Form and Ctrl Events"
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim intMsg As DialogResult

        ' The prompt appears only when some row is dirty. Cancel keeps the form open, Yes saves
        ' and stays open if the save fails, and No closes without saving.
        If GetChangedRecords().Count > 0 Then
            Me.BringToFront()
            intMsg = utlMsg.ShowSaveConfirmation()
            Select Case intMsg
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Windows.Forms.DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                    Else
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If
            End Select
        End If
    End Sub


    Private Sub grdAccounts_AELinkClicked(ByVal sender As Object, ByVal e As AEIDIndexFieldnameEventArgs) Handles grdAccounts.AELinkClicked
        Dim objRpt As New frmTransactionRptDlg

        ' e.Index is used as the position in mlstDetails to find the transaction whose report is
        ' run.
        objRpt.ShowReportQuiet(mlstDetails(e.Index).GetTransaction.AuditNumber, True)

#If isDebug = 0 Then
        ' The viewer is shown only in builds where isDebug is 0, and only when the report produced
        ' content.
        If objRpt.ReportViewer.HasContent Then
            objRpt.ReportViewer.Show()
        End If
#End If
    End Sub

    ''' <summary>
    ''' Both picker handlers reload the grid for the new selection once initialization is over.
    ''' During edit mode the pickers are disabled, so unsaved rows are not replaced this way.
    ''' </summary>
    Private Sub cboFiscalYear_AEModified(ByVal sender As Object, ByVal e As EventArgs) Handles cboFiscalYear.AEModified
        If Not mblnLoading Then
            LoadGrid()
        End If
    End Sub

    Private Sub bizAccount_AEItemSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles bizAccount.AEItemSelected
        If Not mblnLoading Then
            LoadGrid()
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Save() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnDiscard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDiscard.Click
        ' Answering No keeps the edits. Otherwise the grid is reloaded from mgrGXTransactions and
        ' edit mode ends.
        If utlMsg.ShowConfirmation(67753402, "", "", "") = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            LoadGrid()
            mblnEditing = False
            SetEditMode()
        End If
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If Not Save() Then
            Exit Sub
        End If

        ' The grid is refreshed after saving, and edit mode ends only on success, so a failed save
        ' leaves Apply and Discard available.
        grdAccounts.AERefreshDataSource()

        mblnEditing = False
        SetEditMode()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Check if the form is dirty before closing the form. This properly calls the form's form_closing method.
        Me.Close()
    End Sub

    Private Sub mlstDetails_ListChanged(sender As Object, e As ListChangedEventArgs) Handles mlstDetails.ListChanged
        ' Only changes that happen outside loading count as user edits.
        If mblnLoading Or mblnGridLoading Then
            Exit Sub
        End If

        mblnEditing = True
        SetEditMode()
    End Sub

    Private Sub SetEditMode()
        If mblnEditing Then
            btnApply.Visible = True
            btnDiscard.Visible = True
            bizAccount.Enabled = False
            cboFiscalYear.Enabled = False
        Else
            btnApply.Visible = False
            btnDiscard.Visible = False
            bizAccount.Enabled = True
            cboFiscalYear.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the commodity list as a dialog, filtered to the account's commodity type once an
    ''' account is chosen. Afterwards the lookup is rebuilt so changes made in the dialog show in
    ''' the grid.
    ''' </summary>
    Private Sub btnEditGrades_Click(sender As Object, e As EventArgs) Handles btnEditGrades.Click
        Using frm As New frmAgriStabilityCommodityList
            frm.AEDialog = True
            If bizAccount.AEValue = String.Empty Then
                If Not frm.InitializeForm() Then
                    glbError.ShowError()
                    Exit Sub
                End If
            Else
                If Not frm.InitializeForm(bizAccount.AEGetAccount().AgriStabilityCommodityType) Then
                    glbError.ShowError()
                    Exit Sub
                End If
            End If

            frm.ShowDialog()
        End Using
        If bizAccount.AEValue <> String.Empty Then
            LoadCommoditiesDropdown()
        End If
    End Sub

#End Region
End Class
