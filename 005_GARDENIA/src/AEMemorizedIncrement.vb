' A text combo box holding remembered entries, with a "+1" button and the numeric-keypad plus and
' minus keys that add 1 to or take 1 from the number at the end of the text. AESetup loads the
' entries, limits text length and creates the two buttons; the increment button has to exist
' before its width is copied to the drop button. IncrementValue splits the text into a prefix and
' its trailing digits, changes the number and keeps zero padding. KeyDown and KeyPress share a
' flag so the keypad character is not also typed into the text. Edit changes raise AEDirtied and
' then AEModified.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


<ToolboxItem(True)>
Public Partial Class AEMemorizedIncrement
    Inherits ComboBoxEdit
    Implements IAEDirtyControl
    Implements IAEValueControlString

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' These stay Nothing until SetButtons runs; ButtonClick identifies the pressed button by
    ''' comparing references to them.
    ''' </summary>
    Protected mbtnDrop As EditorButton = Nothing
    Protected mbtnIncrement As EditorButton = Nothing

    Public Shadows Property AEValue() As String Implements IAEValueControlString.AEValue
        Get
            Return CStr(Me.EditValue)
        End Get
        Set(ByVal value As String)
            Me.EditValue = value
        End Set
    End Property

    Public Sub AESetup(ByVal intMaxLenth As Integer, ByVal lstItems As List(Of AEListItemString))

        Dim lstString As New List(Of String)
        ' Only each item's Text is kept; IDs are dropped.
        For Each a As AEListItemString In lstItems
            lstString.Add(a.Text)
        Next

        AESetup(intMaxLenth, lstString)

    End Sub

    Public Sub AESetup(ByVal intMaxLenth As Integer, ByVal lst As List(Of String))

        BaseEditExtensions.AESetCommonLookAndFeel(Me)
        Me.Properties.Items.Clear()
        Me.Properties.Items.AddRange(lst)
        Me.Properties.DropDownRows = 10
        Me.Properties.MaxLength = intMaxLenth
        Me.Properties.NullText = String.Empty
        ' SetButtons must come before the width line, or the button fields are still Nothing and
        ' that line throws.
        SetButtons()
        Me.mbtnDrop.Width = Me.mbtnIncrement.Width

    End Sub

    Private Sub SetButtons()

        ' Clearing first lets AESetup be called again without piling up buttons.
        Me.Properties.Buttons.Clear()
        mbtnDrop = AddDropButton()
        mbtnIncrement = AddIncremementButton()
        ' The drop button was added first, so index 0 makes it the default button.
        Me.Properties.Buttons(0).IsDefaultButton = True

    End Sub

    Private Function AddDropButton() As EditorButton

        Dim edb As New EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)
        Me.Properties.Buttons.Add(edb)
        Return edb

    End Function

    Private Function AddIncremementButton() As EditorButton

        ' The "+1" caption is shown on a glyph-style button.
        Dim edb As New EditorButton(ButtonPredefines.Glyph, "+1", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing)
        Me.Properties.Buttons.Add(edb)
        Return edb

    End Function

    Private Sub IncrementValue(ByVal intIncrement As Integer)

        Dim strValue As String = Me.Text.Trim
        ' When the text is empty, the first remembered entry is used as the starting value.
        If strValue = String.Empty And Me.Properties.Items.Count > 0 Then
            strValue = Me.Properties.Items(0).ToString.Trim
        End If

        If strValue = String.Empty Then Exit Sub

        Try

            Dim strNonNumeric As String = String.Empty
            Dim strNumeric As String = String.Empty

            ' The scan runs from the end toward the start; the first non-digit it meets marks
            ' where the prefix ends. For "ABC009" it stops at "C", giving the prefix "ABC" and the
            ' digits "009".
            For i As Integer = strValue.Length - 1 To 0 Step -1
                Dim strChar As String = strValue.Substring(i, 1)
                If strChar < "0" OrElse
            strChar > "9" Then
                    ' If the last character is not a digit, there is no number to change and
                    ' nothing happens.
                    If i = strValue.Length - 1 Then
                        Exit Sub
                    End If
                    strNonNumeric = strValue.Substring(0, i + 1)
                    strNumeric = strValue.Substring(i + 1)
                    Exit For
                End If
            Next

            ' An all-digit value has no prefix, so the whole text is the number.
            If strNonNumeric = String.Empty Then strNumeric = strValue

            Dim intTemp As Integer = CInt(strNumeric) + intIncrement
            ' Decrementing never goes below zero: "A00" with -1 stays "A00".
            If intTemp < 0 Then intTemp = 0
            ' Padding keeps the original digit count without cutting longer results: "ABC009"
            ' becomes "ABC010", and "A99" becomes "A100".
            Dim strTemp As String = CStr(intTemp).PadLeft(strNumeric.Length, "0"c)
            Me.EditValue = strNonNumeric & strTemp
            ' The caret is moved to the end of the new text.
            Me.SelectionStart = Me.Text.Length

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ctl_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged

        utlDevX.SetForeColor(Me)

    End Sub

    Private Sub AEMemorizedIncrement_ButtonClick(ByVal sender As Object, e As ButtonPressedEventArgs) Handles Me.ButtonClick

        Select Case True
            ' The increment button adds 1 and then notifies listeners; clicking the drop button
            ' takes no extra action here.
            Case CObj(e.Button) Is mbtnIncrement
                Me.IncrementValue(1)
                RaiseEvent AEIncrementButtonClicked(Me, EventArgs.Empty)
            Case CObj(e.Button) Is mbtnDrop
        End Select

    End Sub

    ''' <summary>
    ''' This flag is set by KeyDown and read by KeyPress, so the keypad character that follows an
    ''' increment or decrement is swallowed.
    ''' </summary>
    Private mblnThrowKey As Boolean = False
    Private Sub AEMemorizedIncrement_KeyDown(ByVal sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' The flag is reset on every key so that only keypad plus and minus suppress the next
        ' KeyPress.
        mblnThrowKey = False
        Select Case True
            Case e.KeyCode = Keys.Add
                Me.IncrementValue(1)
                mblnThrowKey = True
            Case e.KeyCode = Keys.Subtract
                Me.IncrementValue(-1)
                mblnThrowKey = True
        End Select

    End Sub

    Private Sub AEMemorizedIncrement_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        If mblnThrowKey Then
            e.Handled = True
            ' The flag is cleared once it has suppressed one character.
            mblnThrowKey = False
        End If

    End Sub

#Region "IAEDirtyControl"

    Public Event AEDirtied As IAEDirtyControl.AEDirtiedEventHandler Implements IAEDirtyControl.AEDirtied
    Public Event AEModified As IAEDirtyControl.AEModifiedEventHandler Implements IAEDirtyControl.AEModified

    Private Sub AEMemorizedIncrement_EditValueChanged(sender As Object, e As EventArgs) Handles Me.EditValueChanged

        RaiseEvent AEDirtied(Me, New AEEventArgs("AEMemorizedIncrement dirtied."))
        RaiseEvent AEModified(Me, New AEEventArgs("AEMemorizedIncrement modified."))

    End Sub

#End Region

#Region "Button Event Handler"

    ''' <summary>
    ''' This fires after each click on the increment button, but not after keyboard increments.
    ''' </summary>
    Public Event AEIncrementButtonClicked(ByVal sender As Object, e As EventArgs)

#End Region

End Class
