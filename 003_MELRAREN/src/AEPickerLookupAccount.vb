' A lookup editor lets the user pick one postable account of a configured search type and exposes
' the selection as an account ID string. AESetup must run first: it stores the search type, builds
' the value, display and two-column layout, and loads a BindingList of accounts as the data
' source, which every list helper casts back to. The add button or AEShowPicker opens the account
' selection dialog, reloads the list and selects the returned ID. EditValueChanged raises a
' modified event only when the ID really changes. An observer refresh after a recorded transaction
' updates the bank and credit card balances in place.
Imports GARDENIA
Imports DevExpress.XtraEditors
Imports System.ComponentModel

<ToolboxItem(True)>
Friend Class AEPickerLookupAccount
    Inherits GARDENIA.AEPickerLookup
    Implements IAEValueControlString

    ''' <summary>
    ''' Stays None until AESetup; SelectAccount refuses to open the dialog while it is None.
    ''' </summary>
    Private mintAccountSearchType As genmAccountSearchType = genmAccountSearchType.None
    ''' <summary>
    ''' The last ID reported through AEOnModified, so repeated EditValueChanged events with the same
    ''' ID raise nothing.
    ''' </summary>
    Private mstrLastAccountID As String = String.Empty
    ''' <summary>
    ''' Declared WithEvents so RefreshData receives the shared observer's Refresh events.
    ''' </summary>
    Private WithEvents mobjObserver As clsObserver

#Region "Properties and Methods for Interface IAEValueControlString"
    Property AEValue() As String Implements IAEValueControlString.AEValue
        Get
            If EditValue Is Nothing Then
                Return String.Empty
            Else
                Return EditValue.ToString
            End If
        End Get
        Set(ByVal value As String)
            If EditValueString() <> value Then
                ' An empty string or an ID not in the loaded list clears the selection rather than
                ' leaving a value with no matching row.
                If value = String.Empty OrElse ListContains(value) = False Then
                    EditValue = Nothing
                Else
                    EditValue = value
                End If
            End If
        End Set
    End Property
#End Region

    Sub New()
        mobjObserver = mgrGXObserver.GetObserver
        InitializeComponent()
    End Sub

    Private Function EditValueString() As String
        If EditValue Is Nothing Then
            Return String.Empty
        Else
            Return Me.EditValue.ToString()
        End If
    End Function

    'setup
    Public Function AESetup(ByVal intValidAccountType As genmAccountSearchType, _
                  Optional ByVal blnAddButton As Boolean = False) As Boolean
        mintAccountSearchType = intValidAccountType
        ' Reset together with SetupBinding clearing EditValue, so both sides start empty and no
        ' modified event fires during setup.
        mstrLastAccountID = String.Empty
        SetupControl(blnAddButton, False)
        ' Members and columns are set before the data source is assigned, so the new rows bind to
        ' the right fields.
        SetupBinding()
        LoadDropdown()
        Return True
    End Function

    ''' <summary>
    ''' Select the first item in the list
    ''' </summary>
    Public Sub AESelectFirst()
        ' Assumes AESetup has loaded at least one account; an empty list has no item 0.
        EditValue = GetList.Item(0).AccountID
    End Sub

    'helpers
    Private Function ListContains(strAccountID As String) As Boolean

        If GetList.Find(Function(x) x.AccountID = strAccountID) Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    'load dropdown
    Private Sub SetupBinding()
        EditValue = Nothing
        Properties.ValueMember = clsGXAccounts.menmFields.AccountID.ToString
        Properties.DisplayMember = clsGXAccounts.menmFieldsCustom.PickerLookupDisplay.ToString
        Me.Properties.Columns.Clear()
        Me.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(clsGXAccounts.menmFieldsCustom.AccountString.ToString, 300))
        ' The format shows 1234.5 as 1,234.50 and -1234.5 as (1,234.50); the third section is "#",
        ' so a zero balance shows blank.
        Me.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(clsGXAccounts.menmFieldsCustom.PickerLookupBalance.ToString, "", 100, DevExpress.Utils.FormatType.Custom, "##,###,###.00;(##,###,###.00);#", True, DevExpress.Utils.HorzAlignment.Far))
    End Sub

    Private Sub LoadDropdown()

        ' Only postable accounts are kept. The BindingList wrapper is what lets AEUpdateBalances
        ' refresh single rows with ResetItem.
        Properties.DataSource = New System.ComponentModel.BindingList(Of clsGXAccounts)(utlControlCmn.GetAccountList(mintAccountSearchType).FindAll(Function(x) x.IsPostable = True))

    End Sub

    Private Function GetList() As List(Of clsGXAccounts)
        ' ToList builds a new List, so adding or removing items in it leaves the data source
        ' unchanged, though the account objects are the same ones.
        Return DirectCast(Properties.DataSource, System.ComponentModel.BindingList(Of clsGXAccounts)).ToList
    End Function
    Private Function GetBindingList() As System.ComponentModel.BindingList(Of clsGXAccounts)
        Return DirectCast(Properties.DataSource, System.ComponentModel.BindingList(Of clsGXAccounts))
    End Function

    'update the balances
    Public Sub AEUpdateBalances()
        ' Other search types are left as loaded.
        If mintAccountSearchType = genmAccountSearchType.UserPostableBankAndCreditCard Then
            'set the balances explicitly
            For Each obj In GetBindingList()
                obj.AccountBalance = mgrGXBalances.GetBankAccountBalance(obj.AccountID)
                ' ResetItem raises a change notice for that row so the editor redraws the new
                ' balance.
                GetBindingList.ResetItem(GetBindingList.IndexOf(obj))
            Next
        End If

    End Sub

    Public Function AEGetAccount() As clsGXAccounts
        If EditValue Is Nothing Then
            Return Nothing
        Else
            ' The account is fetched again from the manager by ID rather than taken from the bound
            ' row.
            Return (mgrGXAccounts.GetAccount(EditValue.ToString))
        End If
    End Function

    Public Overrides Sub AEShowPicker()
        SelectAccount()
    End Sub


    Public Overrides Sub AEClear()
    End Sub

    Private Sub AEPickerLabelAccount_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Me.ButtonClick
        If e.Button Is mbtnAdd Then
            SelectAccount()
        End If
    End Sub

    Private Sub SelectAccount()
        If mintAccountSearchType = genmAccountSearchType.None Then
            MsgBox("Account type not set.")
        Else
            'show form and get account id
            Dim strAccountID As String = utlControlCmn.SelectAccount(mintAccountSearchType)
            If strAccountID <> String.Empty Then
                ' Reloaded first so a newly added account is in the data source before it is
                ' selected.
                LoadDropdown()
                ' Setting EditValue fires EditValueChanged, so AEOnModified is raised before
                ' AEOnSelected.
                EditValue = strAccountID
                AEOnSelected(New AEEventArgs("AEPickerDropAccount item selected."))
            End If
        End If
    End Sub

    Private Sub AEPickerDropAccount_EditValueChanged(sender As Object, e As EventArgs) Handles Me.EditValueChanged
        If EditValueString() <> mstrLastAccountID Then
            mstrLastAccountID = EditValueString()
            AEOnModified(New AEEventArgs("AEPickerDropAccount modified."))
        End If
    End Sub

    'used by filter code to access list
    Public Function AEGetListItems() As List(Of clsGXAccounts)
        Return GetList()
    End Function

    Private Sub RefreshData(ByVal Sender As Object, ByVal Args As ObserverEventArgs) Handles mobjObserver.Refresh
        Try
            ' The sender carries the message kind, and only iTransactionRecorded triggers a refresh.
            Select Case CType(Sender, mgrGXObserver.enmObserverMessages)
                Case mgrGXObserver.enmObserverMessages.iTransactionRecorded
                    AEUpdateBalances()
            End Select
        Catch ex As Exception
        End Try
    End Sub
End Class
