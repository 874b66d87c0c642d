' Lets the user pick a transferred client's copy (.agacctransfer, starting in the last accountant
' directory) and a folder to extract it into, then passes both paths to
' mgrGXSyncUtils.ImportClientsCopy. InitializeForm sets captions, configures the pickers and sets
' the initial Import button state. After that, every change to either picker re-checks the button
' and refreshes the extract-to text. On success, the extract folder is stored as
' LastAccountantDirectory and the form closes. On failure, the error from glbError is shown and
' the form stays open.
Imports System.IO
Imports GARDENIA
Friend Class frmGXImportClientCopy
    Inherits MELRAREN.frmBase
    Implements IAEForm

    Private WithEvents mobjSync As mgrGXSync
    Private mstrExtractTo As String = prxFinance.LastOpenDirectory

#Region "Framework Interface"

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            'set up base members of class (should be included in your InitializeForm() method
            Me.AESetupBase(Me)

            'set up GUI
            Me.SetGUIStrings()
            Me.SetControls()

            'enable controls
            Me.Enable()

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    Private Sub SetGUIStrings()
        'caption
        Me.Text = utlMsg.GetString(-1180578982) '"Import Client's Copy"

        Me.lblFileLabel.agxText = utlMsg.GetString(-2029526366)   '"Client's Copy Data File:"
        Me.lblExtractToLabel.agxText = utlMsg.GetString(-938904904)   '"Extract To:"
        Me.btnImport.Text = utlMsg.GetString(1944376462)   '"&Import"        
        Me.btnClose.Text = utlMsg.GetString(-78056245)  '"&Close"
    End Sub

    Private Sub SetControls()
        filClientCopy.AESetup(utlMsg.GetString(113433891, ".agacctransfer", String.Empty, String.Empty),
                              utlMsg.GetString(-395569833), prxFinance.LastAccountantDirectory)
        dirExtractTo.AESetup(prxFinance.LastOpenDirectory)
    End Sub

    Private Sub Enable()
        ' Import is enabled only when both the source file and the extract folder are non-empty.
        If filClientCopy.AEValue = String.Empty Or dirExtractTo.AEValue = String.Empty Then
            btnImport.Enabled = False
        Else
            btnImport.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When both values are set, the extract picker shows the full target path: the chosen file
    ''' name inside the extract folder, with its extension changed to .agacc. For example, folder
    ''' C:\Data and file Books.agacctransfer give C:\Data\Books.agacc. Otherwise, AEUpdateText
    ''' refreshes the picker text from its own value.
    ''' </summary>
    Private Sub SetExtract()
        If filClientCopy.AEValue = String.Empty Or dirExtractTo.AEValue = String.Empty Then
            dirExtractTo.AEUpdateText()
        Else
            dirExtractTo.Text = Path.ChangeExtension(Path.Combine(dirExtractTo.AEValue,
                                             filClientCopy.AEGetFileName), ".agacc")
        End If
    End Sub

#End Region


#Region "Save"

    Private Sub DoImport()
        Dim objUtils As New mgrGXSyncUtils

        If Not objUtils.ImportClientsCopy(filClientCopy.AEValue, dirExtractTo.AEValue) Then
            glbError.ShowError()
            Exit Sub
        End If

        ' The extract folder is what gets remembered, so the next time the form opens, the file
        ' picker starts there.
        prxFinance.LastAccountantDirectory = dirExtractTo.AEValue
        utlMsg.ShowMessage(849428179)
        Me.Close()
    End Sub

#End Region

#Region " Event Handlers "


    Private Sub frmGXImportAccountantCopy_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        filClientCopy.AEShowPicker()
    End Sub

    Private Sub filDataFile_AEModified(sender As Object, e As System.EventArgs) Handles filClientCopy.AEModified, dirExtractTo.AEModified
        Me.Enable()
        Me.SetExtract()
    End Sub

    Private Sub btnImport_Click(sender As Object, e As System.EventArgs) Handles btnImport.Click
        Me.DoImport()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
