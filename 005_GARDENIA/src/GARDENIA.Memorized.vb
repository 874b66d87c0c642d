''' <summary>
''' A combo box editor whose drop-down list is filled with plain strings at setup, with an optional
''' glyph button that the owner reacts to through AEEditButtonClicked. AESetup clears and refills
''' the list and rebuilds the buttons, so it can be called again to reload. The drop button always
''' sits at index 0 and the edit button follows it. Each edit value change raises AEDirtied and then
''' AEModified for IAEDirtyControl, and AEValue passes the edit value through without mapping.
''' </summary>
<System.ComponentModel.ToolboxItem(True)>
Public Class AEMemorized
    Inherits DevExpress.XtraEditors.ComboBoxEdit
    Implements IAEValueControlString
    Implements IAEDirtyControl

    ''' <summary>
    ''' These are kept so that ButtonClick can tell the buttons apart by reference. mbtnEdit stays
    ''' Nothing until a setup asks for the edit button, and a later setup without it does not reset
    ''' the field.
    ''' </summary>
    Protected mbtnDrop As DevExpress.XtraEditors.Controls.EditorButton = Nothing
    Protected mbtnEdit As DevExpress.XtraEditors.Controls.EditorButton = Nothing

    ''' <summary>
    ''' Only the display Text of each item is kept and the IDs are dropped, so unlike AEDropCombo
    ''' this control reads and writes texts, never IDs.
    ''' </summary>
    Public Sub AESetup(ByVal intMaxLenth As Integer, ByVal lstItems As List(Of AEListItemString), ByVal blnEditButton As Boolean)

        Dim lstStrings As List(Of String) = New List(Of String)

        For Each item As AEListItemString In lstItems
            lstStrings.Add(item.Text)
        Next

        AESetup(intMaxLenth, lstStrings, blnEditButton)

    End Sub

    Public Sub AESetup(ByVal intMaxLenth As Integer, ByVal lst As List(Of String), ByVal blnEditButton As Boolean)
        'Adds needed buttons, no lookUpEdit

        Me.AESetCommonLookAndFeel()
        ' Clearing before AddRange keeps a repeated setup from doubling the list. The drop-down
        ' then shows up to 10 rows before scrolling.
        Me.Properties.Items.Clear()
        Me.Properties.Items.AddRange(lst)
        Me.Properties.DropDownRows = 10

        ' MaxLength caps typed text, for example at 20 characters. An empty NullText makes a
        ' Nothing edit value display as blank.
        Me.Properties.MaxLength = intMaxLenth
        Me.Properties.NullText = String.Empty

        SetButtons(blnEditButton)
        ' The drop button's width is made equal to the edit button's width only when both exist,
        ' so the two buttons line up.
        If Not mbtnDrop Is Nothing AndAlso Not mbtnEdit Is Nothing Then
            mbtnDrop.Width = mbtnEdit.Width
        End If

    End Sub

    Private Sub SetButtons(ByVal blnEditButton As Boolean)
        'Adds all needed buttons

        Me.Properties.Buttons.Clear()
        mbtnDrop = AddDropButton()
        If blnEditButton Then mbtnEdit = AddButton(My.Resources.imgButtonEdit)
        Me.Properties.Buttons(0).IsDefaultButton = True

    End Sub

    Private Function AddDropButton() As DevExpress.XtraEditors.Controls.EditorButton

        Dim btn As DevExpress.XtraEditors.Controls.EditorButton =
            New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
        Me.Properties.Buttons.Add(btn)
        Return btn

    End Function

    Private Function AddButton(ByVal img As System.Drawing.Image) As DevExpress.XtraEditors.Controls.EditorButton

        Dim btn As DevExpress.XtraEditors.Controls.EditorButton =
            New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph,
                                                             "",
                                                             -1,
                                                             True,
                                                             True,
                                                             False,
                                                             DevExpress.XtraEditors.ImageLocation.MiddleCenter,
                                                             img)
        Me.Properties.Buttons.Add(btn)
        Return btn

    End Function

    Private Sub ctl_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        'Green color if editable or gray if not

        utlDevX.SetForeColor(Me)

    End Sub

    ''' <summary>
    ''' Buttons are matched by reference with Select Case True. The drop button case is empty, so
    ''' clicking it raises nothing and only the base drop-down behaviour runs. When there is no edit
    ''' button, mbtnEdit is Nothing and never matches.
    ''' </summary>
    Private Sub AEMemorized_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Me.ButtonClick
        'Go through the edit button if any

        Select Case True
            Case e.Button Is mbtnEdit
                RaiseEvent AEEditButtonClicked(Me, New AEEventArgs("AEMemorized edit button clicked."))
            Case e.Button Is mbtnDrop
        End Select

    End Sub

    Public Event AEEditButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)

    ' AEValue
    Public Property AEValue As String Implements IAEValueControlString.AEValue
        Get
            ' The edit value is returned as a string without lookup, so a chosen list entry reads
            ' back as its display text.
            Return Me.EditValue
        End Get
        Set(value As String)
            Me.EditValue = value
        End Set
    End Property

    ' IAEDirtyControl event
    Public Event AEDirtied(ByVal sender As Object, e As System.EventArgs) Implements IAEDirtyControl.AEDirtied

    ' IAEDirtyControl event
    Public Event AEModified(ByVal sender As Object, e As System.EventArgs) Implements IAEDirtyControl.AEModified

    Private Sub AEMemorized_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EditValueChanged
        'Signals the change in data

        RaiseEvent AEDirtied(Me, New AEEventArgs("AEMemorized dirtied."))
        ' AEDirtied always comes before AEModified, including for changes made by code through
        ' AEValue.
        RaiseEvent AEModified(Me, New AEEventArgs("AEMemorized modified."))

    End Sub

    ' items
    Public ReadOnly Property AUItemText(ByVal intIndex As Integer) As String
        Get
            ' Valid indexes run from 0 to AUItemsCount minus one, and each result is the entry's
            ' display string.
            Return Me.Properties.Items(intIndex).ToString
        End Get
    End Property
    Public ReadOnly Property AUItemsCount As Integer
        Get
            Return Me.Properties.Items.Count
        End Get
    End Property

End Class
