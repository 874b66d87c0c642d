Imports DevExpress.XtraEditors.Controls
Imports GARDENIA
Imports Xunit

''' <summary>
''' The label pickers: a value raises AEDirtied then AEModified, choosing raises AEItemSelected,
''' clearing empties the value and raises AEItemRemoved.
''' </summary>
Public Class PickerTests

    ''' <summary>
    ''' Shaped like the program's own pickers (account, contact, asset): its picker hands back
    ''' mstrChoice.
    ''' </summary>
    Private Class CodePicker
        Inherits AEPickerLabel
        Implements IAEValueControlString

        ''' <summary>
        ''' The code AEShowPicker writes into AEValue when the select button exists.
        ''' </summary>
        Public mstrChoice As String = "C-12"
        ''' <summary>
        ''' Starts empty, so the first non-empty value always counts as a change.
        ''' </summary>
        Private mstrCode As String = String.Empty

        Public Property AEValue As String Implements IAEValueControlString.AEValue
            Get
                Return mstrCode
            End Get
            Set(value As String)
                ' Setting the value the picker already holds raises nothing and leaves the text
                ' and clear button as they are.
                If mstrCode <> value Then
                    mstrCode = value
                    AEOnModified(New AEEventArgs("CodePicker modified."))
                    Me.Text = value
                    ' mbtnClear is Nothing when the picker was set up without a clear button or
                    ' read-only; otherwise the button is enabled only while a code is held.
                    If mbtnClear IsNot Nothing Then mbtnClear.Enabled = (mstrCode <> String.Empty)
                End If
            End Set
        End Property

        Public Function AESetup(blnClearButton As Boolean) As Boolean
            SetupControl(Nothing, blnClearButton)
            Return True
        End Function

        Public Function AESetupReadOnly() As Boolean
            SetupControlNoButtons()
            Return True
        End Function

        Public Overrides Sub AEShowPicker()
            ' A read-only picker has no select button, so nothing is chosen and no event is
            ' raised.
            If mbtnSelect IsNot Nothing Then
                AEValue = mstrChoice
                AEOnSelected(New AEEventArgs("CodePicker item selected."))
            End If
        End Sub

        Public Overrides Sub AEClear()
            ' AEItemRemoved is raised even when the value is already empty, so Delete must not
            ' reach AEClear while the clear button is disabled for the test at 433 to pass.
            AEValue = String.Empty
            AEOnRemoved(New AEEventArgs("CodePicker item removed."))
        End Sub

        Private Sub CodePicker_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles MyBase.ButtonClick
            ' Any button other than the select button is taken as the clear button.
            If e.Button Is mbtnSelect Then AEShowPicker() Else AEClear()
        End Sub

        Public Sub PressKey(intKey As Keys)
            OnKeyDown(New KeyEventArgs(intKey))
        End Sub
    End Class

    ''' <summary>
    ''' The handlers are attached after setup, so only later events are listed; the returned list
    ''' keeps filling as events arrive.
    ''' </summary>
    Private Shared Function Record(pkr As AEPickerLabel) As List(Of String)
        Dim lst As New List(Of String)
        AddHandler pkr.AEDirtied, Sub(s, e) lst.Add("Dirtied")
        AddHandler pkr.AEModified, Sub(s, e) lst.Add("Modified")
        AddHandler pkr.AEItemSelected, Sub(s, e) lst.Add("Selected")
        AddHandler pkr.AEItemRemoved, Sub(s, e) lst.Add("Removed")
        Return lst
    End Function

    <Fact>
    Public Sub Picker_SelectButtonChoosesAndRaisesSelected_ClearButtonEmptiesAndRaisesRemoved()
        Dim pkr As New CodePicker
        ' The designer's default button is replaced by the select and clear buttons.
        pkr.Properties.Buttons.AddRange(New EditorButton() {New EditorButton()})
        ' Setup is expected to drop the extra designer button, leaving exactly two: select at
        ' index 0, clear at index 1.
        pkr.AESetup(True)
        Dim lst = Record(pkr)
        Assert.Equal(2, pkr.Properties.Buttons.Count)

        pkr.PerformClick(pkr.Properties.Buttons(0))
        Assert.Equal("C-12", pkr.AEValue)
        ' Choosing writes C-12 and raises, in order, Dirtied, Modified, then Selected.
        Assert.Equal({"Dirtied", "Modified", "Selected"}, lst)

        lst.Clear()
        pkr.PerformClick(pkr.Properties.Buttons(1))
        Assert.Equal(String.Empty, pkr.AEValue)
        Assert.Equal(String.Empty, pkr.Text)
        Assert.Equal({"Dirtied", "Modified", "Removed"}, lst)
    End Sub

    <Fact>
    Public Sub Picker_DeleteClearsOnlyWhileTheClearButtonIsThereAndEnabled()
        Dim pkr As New CodePicker
        ' Without a clear button, Delete leaves the chosen C-12 in place.
        pkr.AESetup(False)
        pkr.AEShowPicker()
        pkr.PressKey(Keys.Delete)
        Assert.Equal("C-12", pkr.AEValue)

        pkr.AESetup(True)
        ' The value is emptied before Record, so these events are not listed; with the value empty
        ' the clear button is disabled and Delete raises nothing.
        pkr.AEValue = String.Empty
        Dim lst = Record(pkr)
        pkr.PressKey(Keys.Delete)
        Assert.Empty(lst)

        pkr.AEShowPicker()
        pkr.PressKey(Keys.Delete)
        Assert.Equal(String.Empty, pkr.AEValue)
        Assert.Equal("Removed", lst.Last())
        ' After a choice the clear button is enabled, so Delete clears; the second AESetup must
        ' not have added buttons.
        Assert.Equal(2, pkr.Properties.Buttons.Count)
    End Sub

    <Fact>
    Public Sub ReadOnlyPicker_HasNoButtons_AndCannotBeChosenFrom()
        Dim pkr As New CodePicker
        pkr.AESetup(True)
        ' Read-only setup after the two-button setup is expected to remove both buttons, and the
        ' empty value after AEShowPicker shows mbtnSelect is gone too.
        pkr.AESetupReadOnly()
        Dim lst = Record(pkr)

        Assert.Equal(0, pkr.Properties.Buttons.Count)
        pkr.AEShowPicker()
        pkr.PressKey(Keys.Delete)
        Assert.Equal(String.Empty, pkr.AEValue)
        Assert.Empty(lst)
    End Sub

    <Fact>
    Public Sub SaveAsPicker_KeepsTheTypedName_AndItsClearButtonRemovesIt()
        Dim pkr As New AEPickerLabelSaveAs
        pkr.AESetup("xls files (*.xls)|*.xls", "Export", "", True)
        Dim lst = Record(pkr)
        Dim btnClear = pkr.Properties.Buttons(1)
        ' The clear button starts disabled because the value is still empty.
        Assert.False(btnClear.Enabled)

        pkr.AEValue = "/tmp/export/caisfile.xls"
        Assert.Equal({"Dirtied", "Modified"}, lst)
        Assert.Equal("/tmp/export/caisfile.xls", pkr.Text)
        Assert.True(btnClear.Enabled)
        ' The same path again is no change.
        pkr.AEValue = "/tmp/export/caisfile.xls/"
        ' The path with a trailing slash is expected to match the one already held, so no new
        ' events: the count stays at 2.
        Assert.Equal(2, lst.Count)

        pkr.PerformClick(btnClear)
        Assert.Equal(String.Empty, pkr.AEValue)
        ' Clearing adds Dirtied, Modified and Removed to the first two, five in all, and the clear
        ' button is disabled again.
        Assert.Equal({"Dirtied", "Modified", "Dirtied", "Modified", "Removed"}, lst)
        Assert.False(btnClear.Enabled)
    End Sub

    <Fact>
    Public Sub SaveAsPicker_SetUpWithAFilterAlone_HasOnlyTheSelectButton()
        ' The CAIS export sets up its file picker with the filter only.
        Dim pkr As New AEPickerLabelSaveAs
        pkr.Properties.Buttons.AddRange(New EditorButton() {New EditorButton()})
        Assert.True(pkr.AESetup("xls files (*.xls)|*.xls"))
        Assert.Equal(1, pkr.Properties.Buttons.Count)
        ' With the filter alone, the extra designer button is expected to be dropped and the one
        ' remaining button is the default button.
        Assert.True(pkr.Properties.Buttons(0).IsDefaultButton)
    End Sub

End Class
