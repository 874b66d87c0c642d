Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Partial Public MustInherit Class AEPickerLookup
    Inherits LookUpEdit
    Implements IAEDirtyControl

#Region " Public events "
    ''' <summary>
    ''' Raised through AEOnSelected after a user pick; AEItemRemoved is raised through AEOnRemoved.
    ''' </summary>
    Public Event AEItemSelected(ByVal sender As Object, ByVal e As EventArgs)
    Public Event AEItemRemoved(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region " Private data "
    Protected mbtnAdd As EditorButton = Nothing
    Protected mbtnClear As EditorButton = Nothing
    ''' <summary>
    ''' Guards AddButtons so repeated setup never duplicates buttons.
    ''' </summary>
    Protected mblnButtonsAdded As Boolean = False
#End Region ' Private data

#Region " Constructor "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region ' Constructor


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
    ''' Must run outside design mode before Delete is pressed; the key handler reads mbtnClear.
    ''' </summary>
    Protected Sub SetupControl(ByVal blnAddButton As Boolean, ByVal blnClearButton As Boolean)

        ' Set Common Look and Feel only if we are not designing
        If Not DesignMode Then
            Me.AESetCommonLookAndFeel()

            ' With UseDropDownRowsAsMaxCount this caps the visible rows; ListChanged later resizes
            ' it.
            Properties.DropDownRows = 10

            ' Users can only pick from the list, not type.
            Me.Properties.TextEditStyle = TextEditStyles.HideTextEditor

            Me.Properties.NullText = String.Empty
            Me.Properties.ShowFooter = False
            Me.Properties.ShowHeader = False
            Me.Properties.UseDropDownRowsAsMaxCount = True

            SetButtons(blnAddButton, blnClearButton)
        End If

    End Sub

    Public Overrides Property Font() As System.Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
            ' Keeps the drop-down list font in step with the editor font.
            Me.Properties.AppearanceDropDown.Font = value
        End Set
    End Property

#End Region ' Protected members

#Region " Private specific "

    ' Private members

    ' Method       : SetButtons
    ' Description  : This routine sets the required buttons in the control according to the specified
    '                parameters values
    ' Parameters   : blnAddButton   -> optional boolean value to specify whether the button "add" must be added
    '                blnClearButton -> optional boolean value to specify whether the button "clear" must be added
    ' Returns      : nothing
    Private Sub SetButtons(ByVal blnAddButton As Boolean, ByVal blnClearButton As Boolean)

        ' No screen elements if design-time

        If Not DesignMode = True Then

            ' Add the button "add'
            AddButtons()

            ' Buttons are created once; later calls only show or hide them.
            mbtnAdd.Visible = blnAddButton
            mbtnClear.Visible = blnClearButton

            ' Add the button "select"
            Me.Properties.Buttons.Item(0).IsDefaultButton = True

        End If

    End Sub

    ' Method       : AddButtons
    ' Description  : This routine adds some buttons to the control
    ' Parameters   : none
    ' Returns      : nothing
    Private Sub AddButtons()

        ' Add buttons only once
        If mblnButtonsAdded = False Then

            ' "Add"
            mbtnAdd = New EditorButton
            mbtnAdd.Image = My.Resources.imgButtonAdd
            mbtnAdd.ImageLocation = ImageLocation.MiddleCenter
            mbtnAdd.Kind = ButtonPredefines.Glyph
            ' Ctrl+Plus triggers the add button from the keyboard.
            mbtnAdd.Shortcut = New KeyShortcut(Keys.Control Or Keys.Oemplus)
            Me.Properties.Buttons.Add(mbtnAdd)

            ' "Clear"
            mbtnClear = New EditorButton
            mbtnClear.Image = My.Resources.imgButtonClear
            mbtnClear.ImageLocation = ImageLocation.MiddleCenter
            mbtnClear.Kind = ButtonPredefines.Glyph
            Me.Properties.Buttons.Add(mbtnClear)

            mblnButtonsAdded = True

        End If

    End Sub

    ' Method       : AEPickerLookup_KeyDown
    ' Description  : If key pressed is "delete" then clear the label control
    ' Parameters   : *sender -> object
    '                *e      -> KeyEventArgs
    ' Returns      : nothing
    Private Sub AEPickerLookup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Delete clears only when the clear button is shown. AndAlso reads mbtnClear only
        ' for Delete, so it must exist by then.
        If e.KeyCode = Keys.Delete AndAlso Me.mbtnClear.Visible Then
            Me.AEClear()
        End If
    End Sub

    ' Method       : ctl_EnabledChanged
    ' Description  : If the state of the control changes then enable/disable the text and the buttons
    '                according to the new option
    ' Parameters   : *sender -> object
    '                *e      -> EventArgs
    ' Returns      : nothing   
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

    Public ReadOnly Property AUIsPickerEnabled() As Boolean
        Get

            ' A disabled control reports the picker as disabled whatever the button state.
            If Not MyBase.Enabled Then
                Return False
            End If

            Return Me.Properties.Buttons(0).Enabled

        End Get
    End Property

    Public ReadOnly Property AUIsClearPresent() As Boolean
        Get

            Return Me.mbtnClear IsNot Nothing AndAlso Me.mbtnClear.Visible

        End Get
    End Property

    Public ReadOnly Property AUIsClearEnabled() As Boolean
        Get

            If MyBase.Enabled = False Then
                Return False
            End If

            If Me.AUIsClearPresent = False Then
                Return False
            End If

            Return Me.mbtnClear.Enabled

        End Get
    End Property

    Default Public ReadOnly Property AUItemText(ByVal intIndex As Integer) As String
        Get

            ' DataSource must implement ICollection, and intIndex must be from 0 to AUItemsCount -
            ' 1.
            Return CType(Me.Properties.DataSource, ICollection).Cast(Of Object).ElementAtOrDefault(intIndex).ToString

        End Get
    End Property

    Public ReadOnly Property AUItemsCount() As Integer
        Get

            ' DataSource must be set and implement ICollection.
            Return CType(Me.Properties.DataSource, ICollection).Count()

        End Get
    End Property

#End Region ' Public interface

    Private Sub AEPickerLookup_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles Me.ListChanged
        ' Items have changed. Change the drop down list depending on the number of elements, up to 20 elements, otherwise 20 elements 
        If Me.Properties.DataSource IsNot Nothing Then
            ' Rows follow the item count up to 20, e.g. 7 items show 7 rows and 35 items show 20.
            Me.Properties.DropDownRows = System.Math.Min(20, CType(Me.Properties.DataSource, ICollection).Count())
        End If
    End Sub

End Class
