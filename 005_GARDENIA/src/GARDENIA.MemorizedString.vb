''' <summary>
''' A combo box that maps between item IDs and display texts. AESetup keeps the AEListItemString
''' list and fills the drop-down with its texts. The AEValue setter shows the text for a given ID,
''' and the getter turns the current text back into its ID. When nothing matches, both directions
''' fall back to the raw value, so free text or unknown IDs pass through unchanged. Edit value
''' changes raise AEDirtied and then AEModified.
''' </summary>
<System.ComponentModel.ToolboxItem(True)>
Public Class AEDropCombo
    Inherits DevExpress.XtraEditors.ComboBoxEdit
    Implements IAEValueControlString
    Implements IAEDirtyControl

    Protected mlstItems As List(Of AEListItemString)
    Protected mbtnDrop As DevExpress.XtraEditors.Controls.EditorButton = Nothing

    Public Sub AESetup(ByVal intMaxLenth As Integer, ByVal lstItems As List(Of AEListItemString))

        Dim lstStrings As List(Of String)

        ' The caller's list is held by reference for later ID and text lookups. The drop-down
        ' items below are a separate copy of the texts taken at this moment.
        mlstItems = lstItems
        Me.AESetCommonLookAndFeel()
        lstStrings = New List(Of String)

        For Each item As AEListItemString In lstItems
            lstStrings.Add(item.Text)
        Next

        Me.Properties.Items.Clear()
        Me.Properties.Items.AddRange(lstStrings)
        Me.Properties.DropDownRows = 10

        Me.Properties.MaxLength = intMaxLenth
        Me.Properties.NullText = String.Empty

    End Sub

    Private Function GetItemText(ByVal strID As String) As String

        Dim i As AEListItemString

        If Not mlstItems Is Nothing Then
            ' The argument is upper-cased before comparing, so only IDs stored in upper case can
            ' match. For example, "rose" finds ID "ROSE" but never "Rose". With duplicate IDs,
            ' Find returns the first one.
            i = mlstItems.Find(Function(x) (x.ID = UCase(strID)))
            If Not i Is Nothing Then
                Return i.Text
            End If
        End If

        Return Nothing

    End Function

    Private Function GetItemID() As String

        Dim i As AEListItemString

        If Not mlstItems Is Nothing Then
            ' The text is matched first, case-sensitive. If that fails, the edit value is tried as
            ' an ID, upper-cased. With item ID "R", Text "Rose": an edit value of "Rose" gives
            ' "R", and "r" also gives "R".
            i = mlstItems.Find(Function(x) (x.Text = CStr(Me.EditValue)))
            If Not i Is Nothing Then
                Return i.ID
            End If
            i = mlstItems.Find(Function(x) (x.ID = UCase(CStr(Me.EditValue))))
            If Not i Is Nothing Then
                Return i.ID
            End If
        End If

        Return Nothing

    End Function

    Private Sub ctl_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        'Green color if editable or gray if not

        utlDevX.SetForeColor(Me)

    End Sub

    ' AEValue
    Public Property AEValue As String Implements IAEValueControlString.AEValue
        Get
            ' When GetItemID finds no match, the raw edit value is returned, so typed text that is
            ' neither a known text nor a known ID comes back as it is.
            Dim strID As String = Me.GetItemID()
            If Not strID Is Nothing Then
                Return strID
            Else
                Return CType(Me.EditValue, String)
            End If
        End Get
        Set(ByVal value As String)
            ' Setting "r" displays "Rose" when an item has ID "R". Setting "Tulip" with no such ID
            ' displays "Tulip" itself.
            Dim strText As String = GetItemText(value)
            If Not strText Is Nothing Then
                Me.EditValue = strText
            Else
                Me.EditValue = value
            End If
        End Set
    End Property

    ' IAEDirtyControl event
    Public Event AEDirtied(ByVal sender As Object, e As System.EventArgs) Implements IAEDirtyControl.AEDirtied

    ' IAEDirtyControl event
    Public Event AEModified(ByVal sender As Object, e As System.EventArgs) Implements IAEDirtyControl.AEModified

    Private Sub AEDropCombo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EditValueChanged
        'Signals the change in data

        RaiseEvent AEDirtied(Me, New AEEventArgs("AEMemorizedString dirtied."))
        RaiseEvent AEModified(Me, New AEEventArgs("AEMemorizedString modified."))

    End Sub

    ' items
    Public ReadOnly Property AUItemText(ByVal intIndex As Integer) As String
        Get
            ' This returns the display text at that index, not the item's ID. Valid indexes run
            ' from 0 to AUItemsCount minus one.
            Return Me.Properties.Items(intIndex).ToString
        End Get
    End Property
    Public ReadOnly Property AUItemsCount As Integer
        Get
            Return Me.Properties.Items.Count
        End Get
    End Property

End Class
