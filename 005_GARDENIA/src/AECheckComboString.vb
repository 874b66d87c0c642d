' A checked drop-down that lets the user tick any number of string-keyed list items and returns
' them as strings. AESetup configures the drop-down through CheckComboEditUtils, binds the list
' and ticks every item. AEValues then walks the items and keeps the ticked ones. Each change to
' EditValue raises AEDirtied and then AEModified for dirty-state tracking.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

<ToolboxItem(True)>
Public Partial Class AECheckComboString
    Inherits CheckedComboBoxEdit
    Implements IAEDirtyControl
    Implements IAEValueControlString

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Shadows Property AEValue() As String Implements IAEValueControlString.AEValue
        Get
            ' A null EditValue becomes an empty string.
            If Me.EditValue Is Nothing Then
                Return String.Empty
            Else
                Return CStr(Me.EditValue)
            End If
        End Get
        Set(ByVal value As String)
            Me.SetEditValue(value)
        End Set
    End Property

    Public Sub AESetup(ByVal lst As List(Of AEListItemString))

        BaseEditExtensions.AESetCommonLookAndFeel(Me)
        ' The ID value member and Text display member are set here, before the list is bound.
        CheckComboEditUtils.SetupDropDown(Me)
        Me.Properties.DataSource = lst
        ' Every item starts ticked after setup.
        Me.CheckAll()

    End Sub

    Public Sub AESelectAll()

        Me.CheckAll()

    End Sub

    Public Function AEValues() As List(Of String)

        Dim lstReturn As New List(Of String)
        ' Indeterminate items are excluded. The order follows the item list, and the result is
        ' empty when nothing is ticked.
        For Each t As CheckedListBoxItem In Me.Properties.Items
            If t.CheckState = CheckState.Checked Then
                ' ToString is called on each ticked value, so a ticked item whose value is Nothing
                ' would throw here.
                lstReturn.Add(t.Value.ToString)
            End If
        Next
        Return lstReturn

    End Function

    Private Sub ctl_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged

        utlDevX.SetForeColor(Me)

    End Sub

    Private Sub ctl_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

        ' Space without a modifier toggles the popup open or closed.
        If e.KeyData = Keys.Space And e.Modifiers = Keys.None Then

            SwitchPopupState()

        End If

    End Sub

    Private Sub ctl_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        Me.Properties.AppearanceDropDown.Font = Me.Font

    End Sub

#Region "IAEDirtyControl"

    Public Event AEDirtied As IAEDirtyControl.AEDirtiedEventHandler Implements IAEDirtyControl.AEDirtied
    Public Event AEModified As IAEDirtyControl.AEModifiedEventHandler Implements IAEDirtyControl.AEModified

    Private Sub AECheckComboString_EditValueChanged(sender As Object, e As EventArgs) Handles Me.EditValueChanged

        ' The dirtied event is raised before modified on each change.
        RaiseEvent AEDirtied(Me, New AEEventArgs("AECheckComboString dirtied."))
        RaiseEvent AEModified(Me, New AEEventArgs("AECheckComboString modified."))

    End Sub

#End Region

End Class
