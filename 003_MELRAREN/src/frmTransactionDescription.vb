''' <summary>
''' A dialog for changing one memorized description to a new text. The caller passes its memorized
''' combo and a starting value to the two-argument InitializeForm. That call copies the combo's
''' items into this form's own list and prefills the text box with the starting value. When the
''' dialog closes with OK, the new text is checked and passed with the old value to
''' mgrGXTransactions.UpdateDescriptions. On success the caller's combo is set to the new text, and
''' OldValue and NewValue expose the pair.
''' </summary>
Friend Class frmTransactionDescription
    Implements IAEForm

    Private mcboMemorized As GARDENIA.AEMemorized
    Private mstrFrom As String
    Private mstrOldValue As String
    Private mstrNewValue As String

    Public ReadOnly Property OldValue As String
        Get
            Return mstrOldValue
        End Get
    End Property

    Public ReadOnly Property NewValue As String
        Get
            Return mstrNewValue
        End Get
    End Property

    ''' <summary>
    ''' The interface overload returns False without setting anything up, so callers must use the
    ''' two-argument overload.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Return False
    End Function

    Public Function InitializeForm(ByVal cbo As GARDENIA.AEMemorized, ByVal strFrom As String) As Boolean
        Try
            AESetupBase(Me)
            ' The combo reference has to be stored before SetControls runs, because
            ' GetListFromCombo reads its items.
            mcboMemorized = cbo
            mstrFrom = strFrom

            SetGuiStrings()
            SetControls()
        Catch ex As Exception
            glbError.SetError(ex, _
                              utlMsgBase.Exceptions.InitializeForm, _
                              Me.Name, "", "")
            Return False
        End Try

        Return True
    End Function

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(utlMsgBase.frmTransactionDescription.Title, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.frmTransactionDescription.btnCancel, "", "", "")
        btnOk.Text = utlMsg.GetString(utlMsgBase.frmTransactionDescription.btnOk, "", "", "")
        lblInstructions.agxText = utlMsg.GetString(utlMsgBase.frmTransactionDescription.lblInstructions, "", "", "")
        lblChangeFrom.agxText = utlMsg.GetString(utlMsgBase.frmTransactionDescription.lblChangeFrom, "", "", "")
        lblChangeTo.agxText = utlMsg.GetString(utlMsgBase.frmTransactionDescription.lblChangeTo, "", "", "")
    End Sub

    Private Sub SetControls()
        cboMemorizedList.AESetup(50, GetListFromCombo, False)
        cboMemorizedList.AEValue = mstrFrom

        txtChangeTo.agxText = mstrFrom
        txtChangeTo.agxMaxLength = 50
    End Sub

    Private Function GetListFromCombo() As List(Of GARDENIA.AEListItemString)
        Dim listItemsToAdd As New List(Of GARDENIA.AEListItemString)

        ' A null item collection gives an empty list. Each item string serves as both the display
        ' text and the value.
        If mcboMemorized.Properties.Items IsNot Nothing Then
            For Each strDesc As String In mcboMemorized.Properties.Items
                listItemsToAdd.Add(New GARDENIA.AEListItemString(strDesc, strDesc))
            Next
        End If

        Return listItemsToAdd
    End Function

    Private Sub frmChangeMemorized_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close whose DialogResult is not OK skips validation and changes nothing.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ' Both values are stored before validation, so they hold the entered text even when
            ' the close is cancelled.
            mstrOldValue = cboMemorizedList.AEValue
            mstrNewValue = txtChangeTo.agxText

            ' Text made only of whitespace counts as empty. Setting e.Cancel keeps the dialog open
            ' so the user can correct it.
            If txtChangeTo.agxText.Trim = String.Empty Then
                utlMsg.ShowErrorMessage(utlMsgBase.Common.ErRequiredField, "", "")

                txtChangeTo.Focus()
                e.Cancel = True
            Else
                If Not mgrGXTransactions.UpdateDescriptions(mstrOldValue, mstrNewValue) Then
                    glbError.ShowError()

                    txtChangeTo.Focus()
                    e.Cancel = True
                Else
                    ' The caller's combo changes only after UpdateDescriptions reports success.
                    mcboMemorized.AEValue = mstrNewValue
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, btnOk.Click
        Me.Close()
    End Sub

    Private Sub cboMemorizedList_AEModified(sender As Object, e As EventArgs) Handles cboMemorizedList.AEModified
        ' Choosing another list entry replaces whatever was typed in txtChangeTo.
        txtChangeTo.agxText = cboMemorizedList.AEValue
    End Sub
End Class
