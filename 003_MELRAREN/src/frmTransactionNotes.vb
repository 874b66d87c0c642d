' Shows a dialog for viewing or editing a transaction's internal notes, and optionally its
' external notes, and hands the text back to the caller. The caller runs one of the two
' InitializeForm overloads that take arguments, shows the form, and then reads InternalNotes and
' ExternalNotes. Those properties return the passed-in text unless the form closes with
' DialogResult OK, in which case FormClosing first copies the edited box contents over them.
' Read-only mode hides OK and locks both boxes, so the dialog can only be closed.
Imports AEControls

Friend Class frmTransactionNotes
    Inherits frmBase
    Implements IAEForm

#Region " Form Variables. "

    ''' <summary>
    ''' Start as the values passed to InitializeForm and are replaced only when the form closes with
    ''' OK.
    ''' </summary>
    Private mstrInternalNotes As String
    Private mstrExternalNotes As String
    Private mstrScreen As String
    Private mblnReadOnly As Boolean

#End Region

#Region " Form Property routines. "

    Public ReadOnly Property InternalNotes() As String
        Get
            InternalNotes = mstrInternalNotes
        End Get
    End Property

    Public ReadOnly Property ExternalNotes() As String
        Get
            ExternalNotes = mstrExternalNotes
        End Get
    End Property

#End Region

#Region " Form Setup routines. "

    Public Overloads Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
    End Function

    ''' <summary>
    ''' Internal-only variant: the external label and box are hidden and the internal box takes the
    ''' height of both.
    ''' </summary>
    Public Overloads Function InitializeForm(ByVal strInternalNotes As String, ByVal strScreen As String, Optional ByVal blnReadOnly As Boolean = False) As Boolean

        Try
            ' Runs the base setup directly, whereas the two-note overload uses
            ' utlForm.InitializeForm.
            Me.AESetupBase(Me)

            mstrInternalNotes = strInternalNotes

            Me.txtInternalNotes.agxText = strInternalNotes
            ' 32767 characters, the largest 16-bit signed integer.
            Me.txtInternalNotes.agxMaxLength = 32767
            ' 229 high, against 99 for each box when both notes are shown.
            Me.txtInternalNotes.Size = New Size(447, 229)
            Me.lblExternalNotes.Visible = False
            ' The external box is only hidden; on OK its text is still copied into ExternalNotes.
            Me.txtExternalNotes.Visible = False

            mstrScreen = strScreen
            ' Must be set before EnableReadOnly, which reads it.
            mblnReadOnly = blnReadOnly

            ' SetGuiStrings must run before EnableReadOnly, because read-only mode then overwrites
            ' the Cancel caption.
            Me.SetGuiStrings()

            Me.EnableReadOnly()

        Catch ex As Exception
            ' Logs the exception and returns False; controls set before the failure keep the
            ' values already given to them.
            glbError.SetError(ex, -1092695134, Me.Name, "", "")
            InitializeForm = False
            Exit Function
        End Try

        InitializeForm = True

    End Function

    Public Overloads Function InitializeForm(ByVal strInternalNotes As String, ByVal strExternalNotes As String, _
                                             ByVal strScreen As String, Optional ByVal blnReadOnly As Boolean = False) As Boolean

        Try
            utlForm.InitializeForm(Me)

            mstrInternalNotes = strInternalNotes

            Me.txtInternalNotes.agxText = strInternalNotes
            Me.txtInternalNotes.agxMaxLength = 32767
            Me.txtInternalNotes.Size = New Size(447, 99)

            mstrExternalNotes = strExternalNotes

            Me.txtExternalNotes.agxText = strExternalNotes
            Me.txtExternalNotes.agxMaxLength = 32767
            ' Both boxes get the same size, splitting the space the single-note variant gives to
            ' one box.
            Me.txtExternalNotes.Size = New Size(447, 99)

            mstrScreen = strScreen
            mblnReadOnly = blnReadOnly

            Me.SetGuiStrings()

            Me.EnableReadOnly()

        Catch ex As Exception
            glbError.SetError(ex, -1092695134, Me.Name, "", "")
            InitializeForm = False
            Exit Function
        End Try

        InitializeForm = True

    End Function

    ''' <summary>
    ''' Sets form's gui strings.
    ''' </summary>
    Private Sub SetGuiStrings()

        ' Captions come from utlMsg, looked up by numeric message ID.
        Me.Text = utlMsg.GetString(1886084772, "", "", "")

        Me.lblInternalNotes.Text = utlMsg.GetString(-1342442718, "", "", "")
        Me.lblExternalNotes.Text = utlMsg.GetString(-858632016, "", "", "")

        Me.btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        Me.btnOk.Text = utlMsg.GetString(1882883125, "", "", "")

    End Sub

    Private Sub EnableReadOnly()
        ' Acts only in read-only mode; otherwise the captions from SetGuiStrings stay.
        If (mblnReadOnly = True) Then
            Me.btnOk.Visible = False
            Me.btnCancel.Text = utlMsg.GetString(-78056245, "", "", "")
            Me.txtExternalNotes.ReadOnly = True
            Me.txtInternalNotes.ReadOnly = True
        End If
    End Sub

#End Region

#Region " Form Events. "

    Private Sub frmChangeMemorized_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Cancel, or closing the window any other way, leaves the notes as they were passed in.
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            mstrInternalNotes = txtInternalNotes.agxText
            mstrExternalNotes = txtExternalNotes.agxText
        End If

    End Sub

#End Region

#Region " Control Events. "

    Private Sub btnClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                            Handles btnCancel.Click, _
                                    btnOk.Click

        ' Both buttons only close the form; whether edits are kept depends on the form's
        ' DialogResult, which FormClosing checks.
        Me.Close()

    End Sub

#End Region

End Class
