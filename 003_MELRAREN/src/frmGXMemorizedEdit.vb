' Lets the user rename a memorized transaction. The caller sets MemorizedTransaction before
' showing the dialog, load maps it into the controls, and Save trims the name and writes it
' through mgrGXMemorizedTransactions. Type and description are shown but never written back. Dirty
' tracking is reset after mapping, so closing prompts only for real edits.
Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports C1.Win.C1Input
Imports GARDENIA

Partial Friend Class frmGXMemorizedEdit
    Inherits MELRAREN.frmBase
    Private mobjMemorizedTransaction As New clsGXMemorizedTransactions
    Private mobjDirty As New DirtyHelperNew

    ''' <summary>
    ''' Change events are hooked before the fields are filled, so the filling itself marks the form
    ''' dirty until the reset below.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)
        mobjDirty.CreateEvents(Me)
        MaskSet()
        MapFromObject()
        mobjDirty.IsDirty = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Must be set before the form loads, because Form_Load maps from it; otherwise the empty
    ''' default object is shown.
    ''' </summary>
    Property MemorizedTransaction() As clsGXMemorizedTransactions
        Get
            Return mobjMemorizedTransaction
        End Get
        Set(ByVal Value As clsGXMemorizedTransactions)
            mobjMemorizedTransaction = Value
        End Set
    End Property

    Private Sub MaskSet()
        utlForm.FormatC1TextPlain(ctxtName, 50)
        utlForm.FormatC1TextPlain(ctxtDescription, 50)
        utlForm.FormatC1TextPlain(ctxtType, 1)
    End Sub

    Private Sub MapFromObject()
        ctxtName.Value = mobjMemorizedTransaction.TransactionName
        ' Displays the type as text looked up in the static table rather than its raw code.
        ctxtType.Value = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TransactionType, mobjMemorizedTransaction.TransactionType)
        ctxtDescription.Value = mobjMemorizedTransaction.Description
    End Sub


    Private Function Save() As Boolean

        ' Rejects a null name or one of only spaces, since "   " trims to String.Empty.
        If ctxtName.ValueIsDbNull Or ctxtName.Text.Trim = String.Empty Then
            utlMsg.ShowErrorMessage(-1385766268, "", "")
            ctxtName.Focus()
            Save = False
        Else
            '/ process memorized transaction
            mobjMemorizedTransaction.TransactionName = CStr(ctxtName.Value).Trim()
            ' On failure the form stays open and still dirty, so a later close prompts again.
            If Not mgrGXMemorizedTransactions.UpdateMemorizedTransaction(mobjMemorizedTransaction) Then
                glbError.ShowError()
            Else
                ' Clearing dirty first keeps BaseForm_Closing from asking again when btnSave_Click
                ' closes the form.
                mobjDirty.IsDirty = False
                DialogResult = System.Windows.Forms.DialogResult.OK
                Save = True
            End If
        End If
        Return Save
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Save() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancel keeps the form open, Yes closes only if Save succeeds, and any other answer closes
    ''' without saving.
    ''' </summary>
    Private Sub BaseForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim iAns As Windows.Forms.DialogResult

        If mobjDirty.IsDirty Then
            Me.BringToFront()
            iAns = utlMsg.ShowSaveConfirmation()

            If iAns = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            ElseIf iAns = Windows.Forms.DialogResult.Yes Then
                If Not Save() Then
                    'Save failed, don't close
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also handles Load and replaces the captions when the language is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If prxLanguage.IsEnglish Then Exit Sub
        Me.Text = "Modifier la transaction mémorisée"
        Label2.Text = "Type :"
        Label4.Text = "Description :"
        GroupBox1.Text = "Document mémorisé"
        btnCancel.Text = "A&nnuler"
        btnSave.Text = "&Enregistrer"
        Label1.Text = "Nom à attribuer à ce document mémorisé :"
    End Sub
End Class
