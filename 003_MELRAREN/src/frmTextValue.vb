' Collects text through a dialog. The caller runs the three-argument InitializeForm with the
' starting text, maximum length and header title, then shows the form and reads the result through
' GetValue. mstrValue and mintMaxLength hold those inputs for SetControls and MapToForm. OK copies
' the textbox into mstrValue and sets DialogResult.OK before closing.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

#End Region

Partial Friend Class frmTextValue
    Inherits frmBaseDevX
    Implements IAEForm

#Region " Windows Form Designer generated code "

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Interface Implementation "

    ''' <summary>
    ''' Reads txtNotes directly rather than mstrValue, so it returns the current text whether or not
    ''' OK was pressed.
    ''' </summary>
    Public Function GetValue() As String
        Return txtNotes.Text
    End Function

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        MsgBox("Must use alternate initialize.")
    End Function

    Public Function InitializeForm(strValue As String, intMaxLength As Integer, strTitle As String) As Boolean

        Me.AESetupBase(Me)
        Me.lblHeader.Text = strTitle

        mstrValue = strValue
        mintMaxLength = intMaxLength
        SetControls()
        ' An empty starting value skips MapToForm, so txtNotes keeps its designer text.
        If mstrValue <> String.Empty Then Call MapToForm()

        Return True

    End Function

#End Region

#Region " Private Methods "

    Private Sub SetControls()
        txtNotes.MaxLength = mintMaxLength
        txtNotes.Multiline = True
    End Sub

    Private Sub MapToForm()
        txtNotes.Text = mstrValue
    End Sub

    Private Sub MapFromForm()
        mstrValue = txtNotes.Text
    End Sub

#End Region

#Region " Private Events "

#Region " Form Events "

    'I have had issues with this being a scroll bar vs. the entire text value.
    Private Sub frmTextValue_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        txtNotes.Focus()
        ' After focusing, a zero selection length keeps the whole text from appearing selected.
        txtNotes.SelectionLength = 0
    End Sub

#End Region

#Region " Button Events "

    Private Sub btnOk_Click(sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        MapFromForm()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

#End Region

#End Region

#Region " Private Members "

    Private mstrValue As String = String.Empty
    Private mintMaxLength As Integer


#End Region

End Class
