' Turns a drop-down button into a menu picker: AESetup builds a popup menu from a list of
' integer-ID items, and choosing an entry raises AEMenuClicked with the matching list item. Each
' menu entry stores its item's ID in Tag, and Menu_Click uses that ID to find the item in the
' stored list. Text colour follows the Enabled state and is refreshed at creation and on every
' enable change.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu

<System.ComponentModel.ToolboxItem(True)> _
Public Class AEButtonMenu
    Inherits DevExpress.XtraEditors.DropDownButton

    Private mlstMenuItems As List(Of AEListItemInteger)
    Private mmnuPopup As DevExpress.Utils.Menu.DXPopupMenu
    Public Event AEMenuClicked(ByVal sender As Object, ByVal e As AEListItemIntegerEventArgs)

    Public Sub New()
        InitializeComponent()
        MyBase.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show

    End Sub

    ''' <summary>
    ''' The default matches what the constructor sets, so the designer does not write out Show as a
    ''' changed value.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(DevExpress.XtraEditors.DropDownArrowStyle), "Show")> _
    Public Shadows Property DropDownArrowStyle() As DevExpress.XtraEditors.DropDownArrowStyle
        Get
            Return MyBase.DropDownArrowStyle
        End Get
        Set(ByVal value As DevExpress.XtraEditors.DropDownArrowStyle)
            MyBase.DropDownArrowStyle = value
        End Set
    End Property

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        SetForeColor()

    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        MyBase.OnEnabledChanged(e)
        SetForeColor()
    End Sub

    Public Function AESetup(ByVal lstMenuItems As List(Of AEListItemInteger)) As Boolean
        Dim obj As AEListItemInteger
        Dim objMenuItem As DevExpress.Utils.Menu.DXMenuItem

        ' Menu_Click looks items up in this same list, so changing its contents after setup can
        ' make entries resolve to other items or to none.
        mlstMenuItems = lstMenuItems

        ' Each call builds a fresh popup and replaces the old one, so entries from an earlier call
        ' are dropped.
        mmnuPopup = New DevExpress.Utils.Menu.DXPopupMenu
        For Each obj In lstMenuItems
            objMenuItem = New DevExpress.Utils.Menu.DXMenuItem(obj.Text, New EventHandler(AddressOf Menu_Click))
            objMenuItem.Tag = obj.ID
            mmnuPopup.Items.Add(objMenuItem)
        Next
        Me.DropDownControl = mmnuPopup

        Return True
    End Function

    Private Sub SetForeColor()
        If Me.Enabled = True Then
            Me.ForeColor = Color.Black
        Else
            Me.ForeColor = Color.Gainsboro
        End If
    End Sub

    Private Sub Menu_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim objMenuItem As DevExpress.Utils.Menu.DXMenuItem
        Dim objMode As AEListItemInteger

        objMenuItem = DirectCast(sender, DevExpress.Utils.Menu.DXMenuItem)

        ' Find returns the first item with that ID, so duplicate IDs all resolve to the first one.
        ' If there is no match, the event carries the item type's default value.
        objMode = mlstMenuItems.Find(Function(x) x.ID = CInt(objMenuItem.Tag))

        RaiseEvent AEMenuClicked(Me, New AEListItemIntegerEventArgs(objMode))
    End Sub

End Class
