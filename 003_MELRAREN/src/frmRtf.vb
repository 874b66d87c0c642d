''' <summary>
''' Dialog that edits a block of text in rtfTextEdit and returns the result through RtfText.
''' InitializeForm must run before the form is shown, because it stores the starting text that the
''' Shown handler loads. OK and Cancel only set DialogResult. On closing with OK, the editor saves
''' its RTF back into the same field; otherwise RtfText keeps the value that was passed in.
''' </summary>
Friend NotInheritable Class frmRtf
    Inherits MELRAREN.frmBase

    Private mstrRtfText As String

    Public ReadOnly Property RtfText() As String
        Get
            RtfText = mstrRtfText
        End Get
    End Property


#Region " Public Methods "

    ''' <summary>
    ''' Returns False after logging through glbError if setup throws. mstrRtfText is assigned last,
    ''' so a failure leaves it unset.
    ''' </summary>
    Public Function InitializeForm(ByVal strRtf As String) As Boolean

        Try

            ' Perform General Setup (Including GUI Objects)
            AESetupBase(Me)

            Call SetGuiStrings()

            mstrRtfText = strRtf


        Catch ex As Exception

            glbError.SetError(ex, -1092695134, Me.Name, "", "")

            ' Return Failure
            Return False

        End Try

        ' Return Success
        Return True

    End Function

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-738576317, "", "", "")
        Me.btnOK.Text = utlMsg.GetString(1882883125, "", "", "")
        Me.btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
    End Sub

    Private Sub frmRtf_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            Me.rtfTextEdit.Save(mstrRtfText, NorvoZo.StringStreamType.RichTextFormat)
        End If
    End Sub


#End Region
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmRtf_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Empty text is loaded as plain text and anything else as RTF, so callers must pass RTF
        ' markup or an empty string.
        If mstrRtfText = String.Empty Then
            Me.rtfTextEdit.Load(mstrRtfText, NorvoZo.StringStreamType.PlainText)
        Else
            Me.rtfTextEdit.Load(mstrRtfText, NorvoZo.StringStreamType.RichTextFormat)
        End If
    End Sub
End Class
