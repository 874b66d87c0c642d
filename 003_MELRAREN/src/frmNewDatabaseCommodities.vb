' Shows a checked list of commodities and returns the ones the user ticks. The caller must use the
' two-list InitializeForm, which stores both lists, sets labels and fills the list, pre-ticking
' entries found in the previous selection. The OK click copies the ticked values into
' SelectedCommodities and closes the form, and the Select All button toggles every tick at once.
Imports DevExpress.XtraEditors.Controls

Friend Class frmNewDatabaseCommodities : Inherits frmBase : Implements IAEForm

    '----------------------------- PROPERTIES -----------------------------------
    Public ReadOnly Property SelectedCommodities As List(Of String)
        Get
            Return mlstSelectedCommodities
        End Get
    End Property

    Private mlstCommodities As List(Of String)
    Private mlstPreviousSelectedCommodities As List(Of String)
    ''' <summary>
    ''' Assigned only by MapFromForm, so SelectedCommodities stays Nothing unless OK was clicked.
    ''' </summary>
    Private mlstSelectedCommodities As List(Of String)

    '------------------------------------------- PUBLIC METHODS ---------------------------------------------------------
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        MsgBox("Must use alternate initialize.")
    End Function
    ''' <summary>
    ''' Both lists must be non-null, because LoadCombos iterates one and calls Contains on the
    ''' other.
    ''' </summary>
    Public Function InitializeForm(ByVal lstCommodities As List(Of String), ByVal lstPreviousSelectedCommodities As List(Of String)) As Boolean
        mlstCommodities = lstCommodities
        mlstPreviousSelectedCommodities = lstPreviousSelectedCommodities

        SetGuiStrings()
        SetControls()
        LoadCombos()
        Return True
    End Function

    '----------------------------------- PRIVATE METHODS ----------------------------------------------------------------
    Private Sub SetGuiStrings()
        lblHeader.Text = utlMsg.GetString(-518444776, "", "", "")  'Choose Commodities
        btnAll.Text = utlMsg.GetString(2143106574, "", "", "") 'Select All
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "") 'OK
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "") 'Cancel
    End Sub
    Private Sub SetControls()
        cboCommodities.AllowGrayed = False
    End Sub
    Private Sub LoadCombos()
        Dim intInd As Integer

        For Each s As String In mlstCommodities
            ' Add returns the new item's index, which is used at once to tick that same item.
            intInd = cboCommodities.Items.Add(s)
            If mlstPreviousSelectedCommodities.Contains(s) Then
                cboCommodities.Items(intInd).CheckState = System.Windows.Forms.CheckState.Checked
            End If
        Next

        cboCommodities.SortOrder = System.Windows.Forms.SortOrder.Ascending
        cboCommodities.SelectedIndex = 0
    End Sub
    Private Sub MapFromForm()
        mlstSelectedCommodities = New List(Of String)
        ' Builds a fresh list on each OK, so nothing from an earlier pass carries over.
        For Each x As CheckedListBoxItem In cboCommodities.CheckedItems
            mlstSelectedCommodities.Add(x.Value.ToString)
        Next
    End Sub
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        MapFromForm()
        Me.Close()
    End Sub
    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles btnAll.Click
        ' Toggles the ticks: with 3 of 5 ticked every item gets ticked, and with 5 of 5 ticked
        ' every tick is cleared.
        If cboCommodities.CheckedItemsCount = cboCommodities.ItemCount Then
            cboCommodities.UnCheckAll()
        Else
            cboCommodities.CheckAll()
        End If
    End Sub

End Class
