<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AEGridFilter
    Inherits DevExpress.XtraEditors.ButtonEdit

    'Component overrides dispose to clean up component list.  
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

    'Required for Windows Forms Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: Required method for designer, use designer to modify.  Do not modify with code editor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

End Class
