' Lets the user pick a client's copy data file (filtered to .agacc, starting in the last opened
' directory) and a destination folder, then passes both paths to mgrGXSyncUtils.ExportClientsCopy.
' InitializeForm must run first to set captions, configure both pickers and set the initial button
' state. After that, any change to either picker re-checks whether Export is allowed. A successful
' export remembers the folder in prxFinance.LastAccountantDirectory and closes the form; a failure
' leaves the form open for another try.
Imports System.IO
Imports GARDENIA
Friend Class frmGXExportClientCopy
    Inherits MELRAREN.frmBase
    Implements IAEForm

    Private WithEvents mobjSync As mgrGXSync

#Region "Framework Interface"

    ''' <summary>
    ''' Records any setup exception in glbError and returns False so the caller can tell setup
    ''' failed; otherwise returns True.
    ''' </summary>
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
        Me.Text = utlMsg.GetString(2110357211) '"Export Client's Copy"

        Me.lblFileLabel.agxText = utlMsg.GetString(1232999457)   '"Client's Copy Data File:"
        Me.lblExportToLabel.agxText = utlMsg.GetString(721610452)   '"Export To:"
        Me.btnExport.Text = utlMsg.GetString(490773061)   '"&Export"        
        Me.btnClose.Text = utlMsg.GetString(-78056245)  '"&Close"
    End Sub

    Private Sub SetControls()
        filClientCopy.AESetup(utlMsg.GetString(-252849693, ".agacc", String.Empty, String.Empty),
                              utlMsg.GetString(-395569833), prxFinance.LastOpenDirectory)
        dirExportTo.AESetup(prxFinance.LastAccountantDirectory)
    End Sub

    Private Sub Enable()
        ' Export stays disabled until both the file and the destination folder are non-empty, so
        ' DoExport is never reached with a blank path.
        If filClientCopy.AEValue = String.Empty Or dirExportTo.AEValue = String.Empty Then
            btnExport.Enabled = False
        Else
            btnExport.Enabled = True
        End If
    End Sub

#End Region

#Region "Save"

    Private Sub DoExport()
        Dim objUtils As New mgrGXSyncUtils

        ' On failure, shows the error held by glbError and returns without updating the remembered
        ' folder or closing.
        If Not objUtils.ExportClientsCopy(filClientCopy.AEValue, dirExportTo.AEValue) Then
            glbError.ShowError()
            Exit Sub
        End If
        prxFinance.LastAccountantDirectory = dirExportTo.AEValue
        utlMsg.ShowMessage(-426922910)
        Me.Close()
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmGXImportAccountantCopy_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Opens the file picker as soon as the form appears, so the user starts by choosing the
        ' data file.
        filClientCopy.AEShowPicker()
    End Sub

    Private Sub filDataFile_AEModified(sender As Object, e As System.EventArgs) Handles filClientCopy.AEModified, dirExportTo.AEModified
        Me.Enable()
    End Sub

    Private Sub btnExport_agxClick(sender As Object, e As System.EventArgs) Handles btnExport.Click
        Me.DoExport()
    End Sub

    Private Sub btnClose_agxClick(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
