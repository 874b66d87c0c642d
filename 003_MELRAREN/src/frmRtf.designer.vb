<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRtf
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btkOK As GARDENIA.AEButton
    Friend WithEvents rtfTextEdit As NorvoZo.TextControl
    Friend WithEvents ButtonBar1 As NorvoZo.ButtonBar
    Friend WithEvents RulerBar1 As NorvoZo.RulerBar

End Class
