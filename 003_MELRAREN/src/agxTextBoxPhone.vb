' Provides a phone number input that edits through a fixed mask and stores digits only. InitLayout
' sets the mask and its null handling. agxValue converts between that stored value and a plain
' string. The IAEInputControl members pass value changes and commits on to the caller.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel

Friend Class agxTextBoxPhone : Inherits C1.Win.C1Input.C1TextBox : Implements MELRAREN.IAEInputControl

#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not components Is Nothing) Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region
    Public Sub New()
        MyBase.New()
        Call Me.InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValueAttribute(True)> Property agxEnabled() As Boolean
        Get
            Return Me.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.Enabled = Value
            ' Every change to the enabled state also resets the background to white.
            Me.BackColor = System.Drawing.Color.White
        End Set
    End Property

    Property agxValue() As String
        Get
            ' Because EmptyAsNull is set, a blank box is null and reads back as an empty string.
            If Me.ValueIsDbNull Then Return String.Empty
            Return CStr(Me.Value)
        End Get
        Set(ByVal Value As String)
            ' Strips the mask's literal characters so only digits are stored; for example "(123)
            ' 456-7890" becomes "1234567890".
            Value = Value.Replace("(", "")
            Value = Value.Replace(")", "")
            Value = Value.Replace("-", "")
            Value = Value.Replace(" ", "")
            Me.Value = Value
        End Set
    End Property

    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            Return New System.Drawing.Size(50, 21)
        End Get
    End Property

    Public Event agxMadeDirty() Implements MELRAREN.IAEInputControl.agxMadeDirty

    Private Sub agxTextBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ValueChanged
        RaiseEvent agxMadeDirty()
    End Sub

    ''' <summary>
    ''' Pushes the typed text into Value and returns whether that update succeeded.
    ''' </summary>
    Public Function agxCommitChange() As Boolean Implements MELRAREN.IAEInputControl.agxCommitChange
        Return Me.UpdateValueWithCurrentText()
    End Function

    Protected Overrides Sub InitLayout()
        Me.AutoSize = False
        Me.BorderStyle = BorderStyle.Fixed3D
        Me.DataType = GetType(System.String)
        Me.EditMask = "(999) 999-9999"
        Me.ErrorInfo.BeepOnError = True
        Me.ErrorInfo.ShowErrorMessage = False
        Me.Font = New Font("Tahoma", 8.0!, FontStyle.Regular)
        Me.Height = 20
        Me.MaskInfo.PromptChar = Microsoft.VisualBasic.ChrW(32)
        ' Without saved literals, Value holds only the digits entered, which matches what the
        ' agxValue setter stores.
        Me.MaskInfo.SaveLiterals = False
        Me.MaskInfo.SkipOptional = False
        Me.Text = ""
        Me.EmptyAsNull = True
        Me.NullText = ""
    End Sub

End Class
