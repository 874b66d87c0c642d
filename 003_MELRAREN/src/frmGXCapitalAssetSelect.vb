' A modal picker that lists capital assets in a grid and hands the chosen one back through
' CapitalAsset. One of three entry points loads the list: every asset, or the assets available for
' sale for an account. If that list is empty, the entry point shows an error and returns Cancel
' without opening the form. On Load the grid is formatted and filled, and the form subscribes to
' the observer's Refresh event until Closing. SetCapitalAsset maps the grid's current row back to
' a list item on Select, double-click or Enter.
Imports System.ComponentModel
Friend Class frmGXCapitalAssetSelect
    Inherits frmBase

#Region " Attributes "
    ''' <summary>
    ''' Source list behind the grid, replaced by each entry point and by RefreshData.
    ''' </summary>
    Private mlstCapitalAssets As New List(Of clsGXCapitalAssets)
    ''' <summary>
    ''' Holds the result read through CapitalAsset. ShowDialogForSale seeds it with the incoming
    ''' selection so FillGrid can highlight that row.
    ''' </summary>
    Private mobjCapitalAsset As clsGXCapitalAssets
    ''' <summary>
    ''' IDs that FillGrid leaves out of the grid; empty unless ShowDialogForSale passes a list.
    ''' </summary>
    Private mlstExclude As New List(Of String)
    Private mstrClassNumber As String
#End Region

#Region " Properties "
    Public ReadOnly Property CapitalAsset() As clsGXCapitalAssets
        Get
            Return mobjCapitalAsset
        End Get
    End Property

    ''' <summary>
    ''' Values are used directly as grid column indexes, so their order must match the columns set
    ''' up in FormatGrid.
    ''' </summary>
    Private Enum meCols
        CapitalAssetID
        PurchaseDate
        Description
        CCAClass
    End Enum
#End Region

#Region " Methods "
    Private Sub Register()
        AddHandler mgrGXObserver.GetObserver.Refresh, _
            AddressOf RefreshData
    End Sub

    Private Sub UnRegister()
        RemoveHandler mgrGXObserver.GetObserver.Refresh, _
            AddressOf RefreshData
    End Sub

    ''' <summary>
    ''' Reacts only when the sender string is "CapitalAsset". It reloads from the same source the
    ''' entry point used, and cuts the grid back to its header row before refilling so rows are not
    ''' duplicated.
    ''' </summary>
    Public Sub RefreshData(ByVal Sender As Object, _
        ByVal Args As ObserverEventArgs)
        If CStr(Sender) = "CapitalAsset" Then
            If mstrAccountID Is Nothing Then
                mlstCapitalAssets = mgrGXCapitalAssets.GetListAll()
            Else
                mlstCapitalAssets = mgrGXCapitalAssets.GetAvailableForSaleByAccountID(mstrAccountID)
            End If
            cflxMain.Rows.Count = 1
            FillGrid()
        End If
    End Sub

    Public Shadows Function ShowDialog() As DialogResult
        mstrClassNumber = String.Empty
        mlstCapitalAssets = mgrGXCapitalAssets.GetListAll()
        If mlstCapitalAssets.Count = 0 Then
            utlMsg.ShowErrorMessage(849071122, "", "")
            Return DialogResult.Cancel
        End If
        Return MyBase.ShowDialog()

    End Function
    ''' <summary>
    ''' Nothing means the full asset list is shown; the account-based entry points set it, and
    ''' RefreshData reads it to pick the reload source.
    ''' </summary>
    Private mstrAccountID As String
    Public Shadows Function ShowDialogForSale(strAccountID As String, objCapitalAssetSelected As clsGXCapitalAssets, lstExclude As List(Of String)) As DialogResult
        mstrAccountID = strAccountID
        mobjCapitalAsset = objCapitalAssetSelected
        mlstExclude = lstExclude
        mlstCapitalAssets = mgrGXCapitalAssets.GetAvailableForSaleByAccountID(strAccountID)

        ' If the preselected asset is missing from the for-sale list, it is fetched by key,
        ' appended and the list re-sorted, so the user still sees it and can keep it.
        If objCapitalAssetSelected IsNot Nothing Then
            Dim fIsInList As Boolean = False
            For Each objCurrAsset As clsGXCapitalAssets In mlstCapitalAssets
                If objCurrAsset.CapitalAssetID = objCapitalAssetSelected.CapitalAssetID Then
                    fIsInList = True
                End If
            Next

            If Not fIsInList Then
                mlstCapitalAssets.Add(mgrGXCapitalAssets.GetByKey(objCapitalAssetSelected.CapitalAssetID))
                mlstCapitalAssets.Sort()
            End If
        End If

        ' The count is checked after any append, so a preselected asset alone is enough to open
        ' the dialog.
        If mlstCapitalAssets.Count = 0 Then
            utlMsg.ShowErrorMessage(849071122, "", "")
            Return DialogResult.Cancel
        End If
        Return MyBase.ShowDialog()

    End Function

    Public Shadows Function ShowDialogByAccountID(strAccountID As String) As DialogResult
        mstrAccountID = strAccountID
        mlstCapitalAssets = mgrGXCapitalAssets.GetAvailableForSaleByAccountID(strAccountID)
        If mlstCapitalAssets.Count = 0 Then
            utlMsg.ShowErrorMessage(849071122, "", "")
            Return DialogResult.Cancel
        End If
        Return MyBase.ShowDialog()

    End Function
#End Region

#Region " Events "
    ''' <summary>
    ''' Columns must be formatted before FillGrid writes cells, and the observer subscription starts
    ''' only once the grid holds data.
    ''' </summary>
    Private Sub CapitalAssetSetup_Load _
    (ByVal sender As Object, ByVal e As EventArgs) _
    Handles MyBase.Load
        AESetupBase(Me)
        FormatGrid()
        FillGrid()
        Register()
        AESetupResize()
    End Sub

    Private mblnActivated As Boolean

    Private Sub CapitalAssetSetup_Activated _
    (ByVal sender As Object, ByVal e As EventArgs) _
    Handles MyBase.Activated
        ' Focuses the grid only on the first activation, so switching back to the form later
        ' leaves focus where the user put it.
        If Not mblnActivated Then cflxMain.Focus()
        mblnActivated = True
    End Sub


    Private Sub btnSelect_Click(ByVal sender As Object, e As EventArgs) Handles btnSelect.Click
        SetCapitalAsset()
        Me.Close()
    End Sub

    Private Sub cflxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cflxMain.DoubleClick
        ' A row count of 1 means only the header row exists, so there is nothing to pick.
        If cflxMain.Rows.Count = 1 Then Return
        SetCapitalAsset()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cflxMain_KeyPress _
    (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles cflxMain.KeyPress
        If cflxMain.Rows.Count = 1 Then Return
        Select Case e.KeyChar
            ' Enter behaves the same as a double-click.
            Case ChrW(Keys.Enter)
                SetCapitalAsset()
                Me.DialogResult = DialogResult.OK
                Me.Close()
        End Select
    End Sub

    Public Sub Enable()
        ' Select is usable only when at least one data row sits below the header.
        If cflxMain.Rows.Count > 1 Then
            btnSelect.Enabled = True
        Else
            btnSelect.Enabled = False
        End If
    End Sub

    Private Sub FormatGrid()
        utlForm.FlxFmt(cflxMain, 4)
        utlForm.FlxFmtCol(cflxMain, meCols.CapitalAssetID, "", 50, False, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxMain, meCols.PurchaseDate, "", 50, False, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol _
            (cflxMain, meCols.Description, utlMsg.GetString(-890560018, "", "", ""), 335, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtColTextNumber _
            (cflxMain, meCols.CCAClass, utlMsg.GetString(1744776189, "", "", ""), 75, True)
    End Sub
    Private Sub FillGrid()
        cflxMain.BeginUpdate()
        Dim intIndex As Integer
        For Each objCapitalAsset In mlstCapitalAssets
            If Not mlstExclude.Contains(objCapitalAsset.CapitalAssetID) Then
                cflxMain.Rows.Add()
                ' After Add, the new row is the last one. With a header and two assets the count
                ' is 3, so this row's index is 2.
                intIndex = cflxMain.Rows.Count - 1
                cflxMain(intIndex, meCols.CapitalAssetID) = objCapitalAsset.CapitalAssetID
                cflxMain(intIndex, meCols.PurchaseDate) = objCapitalAsset.PurchaseDate
                cflxMain(intIndex, meCols.Description) = objCapitalAsset.Description
                cflxMain(intIndex, meCols.CCAClass) = objCapitalAsset.GetCCASchedule.ClassNumber

                If mobjCapitalAsset IsNot Nothing Then
                    If objCapitalAsset.CapitalAssetID = mobjCapitalAsset.CapitalAssetID Then
                        ' Selecting the matching row moves cflxMain.Row to it, so pressing Select
                        ' without clicking returns the same asset.
                        cflxMain.Select(intIndex, meCols.CapitalAssetID)
                    End If
                End If
            End If
        Next
        cflxMain.EndUpdate()
        Enable()

    End Sub
    Private Sub SetCapitalAsset()
        For Each objCapitalAsset In mlstCapitalAssets
            ' Matches the current row's ID against the list. If nothing matches, mobjCapitalAsset
            ' keeps its previous value.
            If objCapitalAsset.CapitalAssetID = CStr(cflxMain(cflxMain.Row, meCols.CapitalAssetID)) Then
                mobjCapitalAsset = objCapitalAsset
                Exit For
            End If
        Next
    End Sub

    Private Sub CapitalAssetSelect_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' Removes the Refresh handler so the observer no longer calls into this form after it
        ' closes.
        UnRegister()
    End Sub

    ''' <summary>
    ''' A second Load handler; it replaces the captions when the language is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not prxLanguage.IsEnglish Then
            Me.Text = "Sélection d'immobilisations"
            btnAdd.Text = "&Ajouter"
            btnCancel.Text = "A&nnuler"
            btnSelect.Text = "&Sélectionner"
        End If
    End Sub

#End Region

End Class
