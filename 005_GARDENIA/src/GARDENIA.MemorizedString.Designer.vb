<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AEDropCombo
    Inherits DevExpress.XtraEditors.ComboBoxEdit

    ' Component Override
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
    Private components As System.ComponentModel.IContainer

    ' Required method for Designer support - do not modify the contents of this method with the code editor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

End Class
