<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmChartZoom
    Inherits MELRAREN.frmBaseDevX

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlBack = New DevExpress.XtraEditors.PanelControl()
        Me.btnClose = New GARDENIA.AEButton()
        Me.chtZoom = New DevExpress.XtraCharts.ChartControl()
        CType(Me.pnlBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBack.SuspendLayout()
        CType(Me.chtZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBack
        '
        Me.pnlBack.Controls.Add(Me.btnClose)
        Me.pnlBack.Controls.Add(Me.chtZoom)
        Me.pnlBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBack.Location = New System.Drawing.Point(0, 0)
        Me.pnlBack.Name = "pnlBack"
        Me.pnlBack.Size = New System.Drawing.Size(300, 300)
        Me.pnlBack.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources.imgGridRedCrossDisabled
        Me.btnClose.Location = New System.Drawing.Point(271, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(24, 24)
        Me.btnClose.TabIndex = 0
        '
        'chtZoom
        '
        Me.chtZoom.BackColor = System.Drawing.Color.Transparent
        Me.chtZoom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chtZoom.Location = New System.Drawing.Point(2, 2)
        Me.chtZoom.Name = "chtZoom"
        Me.chtZoom.Padding.Bottom = 20
        Me.chtZoom.Padding.Left = 20
        Me.chtZoom.Padding.Right = 20
        Me.chtZoom.Padding.Top = 20
        Me.chtZoom.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.chtZoom.Size = New System.Drawing.Size(296, 296)
        Me.chtZoom.TabIndex = 1
        '
        'frmChartZoom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(300, 300)
        Me.Controls.Add(Me.pnlBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmChartZoom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmZoom"
        CType(Me.pnlBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBack.ResumeLayout(False)
        CType(Me.chtZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBack As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chtZoom As DevExpress.XtraCharts.ChartControl
End Class
