<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactLabelSetup
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblCurrentLabelPosition As MELRAREN.agxLabel
    Friend WithEvents cflxLabels As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCurrentLabelPosition = New MELRAREN.agxLabel()
        Me.cflxLabels = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        CType(Me.cflxLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCurrentLabelPosition
        '
        Me.lblCurrentLabelPosition.agxText = "!!Current position:"
        Me.lblCurrentLabelPosition.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentLabelPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentLabelPosition.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCurrentLabelPosition.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCurrentLabelPosition.Location = New System.Drawing.Point(8, 8)
        Me.lblCurrentLabelPosition.Name = "lblCurrentLabelPosition"
        Me.lblCurrentLabelPosition.Size = New System.Drawing.Size(300, 20)
        Me.lblCurrentLabelPosition.TabIndex = 10
        Me.lblCurrentLabelPosition.Text = "!!Current position:"
        Me.lblCurrentLabelPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cflxLabels
        '
        Me.cflxLabels.AllowEditing = False
        Me.cflxLabels.BackColor = System.Drawing.SystemColors.Window
        Me.cflxLabels.ColumnInfo = "3,0,0,0,0,90,Columns:"
        Me.cflxLabels.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cflxLabels.Location = New System.Drawing.Point(8, 32)
        Me.cflxLabels.Name = "cflxLabels"
        Me.cflxLabels.Size = New System.Drawing.Size(300, 304)
        Me.cflxLabels.TabIndex = 0
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(152, 344)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(233, 344)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'frmContactLabelSetup
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(316, 375)
        Me.Controls.Add(Me.lblCurrentLabelPosition)
        Me.Controls.Add(Me.cflxLabels)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContactLabelSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Starting Label Position"
        CType(Me.cflxLabels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
