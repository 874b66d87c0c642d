''' <summary>
''' Asks for one line of text. The caller sets txtText (a password character, for example) and
''' reads DialogText after OK.
''' </summary>
Friend Class frmGetText
    Inherits frmBase

#Region "Properties"

    Public ReadOnly Property DialogText() As String
        Get
            Return txtText.Text
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Shows the dialog with strText in the box, at most intMaxLength characters, strTitle as the
    ''' caption and strPrompt above the box.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal strText As String, ByVal intMaxLength As Integer, ByVal strTitle As String, ByVal strPrompt As String) As DialogResult
        Me.Text = strTitle
        lblPrompt.Text = strPrompt
        txtText.MaxLength = intMaxLength
        txtText.Text = strText
        btnOk.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK)
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel)

        Return Me.ShowDialog()
    End Function

#End Region

#Region "Event Methods"

    Private Sub frmGetText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call AESetupBase(Me)
    End Sub

#End Region

End Class
