<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommodityEdit
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblDescription As agxLabel
    Friend WithEvents lblQuantityLabel As agxLabel
    Friend WithEvents cboDescription As GARDENIA.AEMemorized
    Friend WithEvents cboQuantityLabel As GARDENIA.AEMemorized
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.cboDescription = New GARDENIA.AEMemorized()
        Me.cboQuantityLabel = New GARDENIA.AEMemorized()
        Me.lblQuantityLabel = New agxLabel()
        Me.lblDescription = New agxLabel()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboQuantityLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(254, 105)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(335, 105)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'cboDescription
        '
        Me.cboDescription.AEValue = Nothing
        Me.cboDescription.Location = New System.Drawing.Point(132, 20)
        Me.cboDescription.Name = "cboDescription"
        Me.cboDescription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDescription.Size = New System.Drawing.Size(279, 20)
        Me.cboDescription.TabIndex = 0
        '
        'cboQuantityLabel
        '
        Me.cboQuantityLabel.AEValue = Nothing
        Me.cboQuantityLabel.Location = New System.Drawing.Point(132, 48)
        Me.cboQuantityLabel.Name = "cboQuantityLabel"
        Me.cboQuantityLabel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboQuantityLabel.Size = New System.Drawing.Size(100, 20)
        Me.cboQuantityLabel.TabIndex = 1
        '
        'lblQuantityLabel
        '
        Me.lblQuantityLabel.agxText = "Unit label:"
        Me.lblQuantityLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblQuantityLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblQuantityLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuantityLabel.Location = New System.Drawing.Point(12, 48)
        Me.lblQuantityLabel.Name = "lblQuantityLabel"
        Me.lblQuantityLabel.Size = New System.Drawing.Size(112, 20)
        Me.lblQuantityLabel.TabIndex = 2
        Me.lblQuantityLabel.Text = "Unit label:"
        '
        'lblDescription
        '
        Me.lblDescription.agxText = "Name:"
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(12, 20)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(112, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Name:"
        '
        'frmCommodityEdit
        '
        Me.AcceptButton = Me.btnSave
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(419, 137)
        Me.Controls.Add(Me.cboDescription)
        Me.Controls.Add(Me.cboQuantityLabel)
        Me.Controls.Add(Me.lblQuantityLabel)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCommodityEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Commodity"
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboQuantityLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
