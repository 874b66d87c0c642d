Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' Base of the label pickers: shows the chosen item's text, which cannot be typed, beside a select
''' button and an optional clear button. Subclasses hold the value, open their picker in
''' AEShowPicker and report through AEOnModified, AEOnSelected and AEOnRemoved.
''' </summary>
Public MustInherit Class AEPickerLabel
    Inherits ButtonEdit
    Implements IAEDirtyControl

#Region " Public events "
    Public Event AEItemSelected(ByVal sender As Object, ByVal e As EventArgs)
    Public Event AEItemRemoved(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region " Private data "
    ''' <summary>
    ''' Nothing before SetupControl and after SetupControlNoButtons.
    ''' </summary>
    Protected mbtnSelect As EditorButton = Nothing
    ''' <summary>
    ''' Nothing unless SetupControl was asked for a clear button.
    ''' </summary>
    Protected mbtnClear As EditorButton = Nothing
#End Region ' Private data

#Region " Protected members "

    Protected Overridable Sub AEOnModified(ByVal e As AEEventArgs)
        ' AEDirtied is always raised before AEModified.
        RaiseEvent AEDirtied(Me, e)
        RaiseEvent AEModified(Me, e)
    End Sub

    Protected Overridable Sub AEOnSelected(ByVal e As AEEventArgs)
        RaiseEvent AEItemSelected(Me, e)
    End Sub

    Protected Overridable Sub AEOnRemoved(ByVal e As AEEventArgs)
        RaiseEvent AEItemRemoved(Me, e)
    End Sub

    ''' <summary>
    ''' Replaces the designer's buttons with the select button showing imgSelect and, when
    ''' blnClearButton is True, the clear button. Calling it again replaces them again.
    ''' </summary>
    Protected Sub SetupControl(ByVal imgSelect As Image, ByVal blnClearButton As Boolean)

        SetupControlNoButtons()

        mbtnSelect = New EditorButton(ButtonPredefines.Glyph)
        mbtnSelect.Image = imgSelect
        mbtnSelect.IsDefaultButton = True
        Me.Properties.Buttons.Add(mbtnSelect)

        If blnClearButton Then
            mbtnClear = New EditorButton(ButtonPredefines.Glyph)
            mbtnClear.Image = My.Resources.imgButtonClear
            Me.Properties.Buttons.Add(mbtnClear)
        End If

    End Sub

    ''' <summary>
    ''' A picker that only shows its item: no buttons, so nothing can be chosen or cleared.
    ''' </summary>
    Protected Sub SetupControlNoButtons()

        Me.AESetCommonLookAndFeel()

        ' The text is shown but never typed.
        Me.Properties.TextEditStyle = TextEditStyles.DisableTextEditor

        Me.Properties.Buttons.Clear()
        mbtnSelect = Nothing
        mbtnClear = Nothing

    End Sub

#End Region ' Protected members

#Region " Private specific "

    Private Sub AEPickerLabel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Delete clears only while the clear button is there and enabled.
        If e.KeyCode = Keys.Delete AndAlso mbtnClear IsNot Nothing AndAlso mbtnClear.Enabled Then
            Me.AEClear()
        End If
    End Sub

    Private Sub ctl_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        utlDevX.SetForeColor(Me)
    End Sub

#End Region ' Private specific

#Region " Implementing AEIDirtyControl "
    Public Event AEDirtied As IAEDirtyControl.AEDirtiedEventHandler Implements IAEDirtyControl.AEDirtied
    Public Event AEModified As IAEDirtyControl.AEModifiedEventHandler Implements IAEDirtyControl.AEModified
#End Region

#Region " Public interface "
    ''' <summary>
    ''' Subclasses supply opening the picker and clearing the value.
    ''' </summary>
    Public MustOverride Sub AEShowPicker()
    Public MustOverride Sub AEClear()
#End Region ' Public interface

End Class
