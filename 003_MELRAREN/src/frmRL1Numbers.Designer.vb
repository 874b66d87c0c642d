<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRL1Numbers
    Inherits frmBase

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.flxRL1Numbers = New agxFlexGrid()
        CType(Me.flxRL1Numbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.Location = New System.Drawing.Point(158, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(158, 252)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        '
        'flxRL1Numbers
        '
        Me.flxRL1Numbers.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxRL1Numbers.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxRL1Numbers.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flxRL1Numbers.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.flxRL1Numbers.Location = New System.Drawing.Point(12, 12)
        Me.flxRL1Numbers.Name = "flxRL1Numbers"
        Me.flxRL1Numbers.Rows.DefaultSize = 19
        Me.flxRL1Numbers.Size = New System.Drawing.Size(140, 263)
        Me.flxRL1Numbers.TabIndex = 1
        '
        'frmRL1Numbers
        '
        Me.AEAutoResizeNoGrids = True
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(245, 287)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.flxRL1Numbers)
        Me.Name = "frmRL1Numbers"
        Me.Text = "frmRL1Numbers"
        CType(Me.flxRL1Numbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents flxRL1Numbers As agxFlexGrid
End Class
