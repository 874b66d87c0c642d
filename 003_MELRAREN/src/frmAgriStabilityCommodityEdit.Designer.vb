<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgriStabilityCommodityEdit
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

    Friend WithEvents lblCode As MELRAREN.agxLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents txtDescription As MELRAREN.agxTextBox
    Friend WithEvents lblDescription As MELRAREN.agxLabel
    Friend WithEvents txtAgriStabilityCode As MELRAREN.agxTextBox
    Friend WithEvents lblCommodityTypeLabel As MELRAREN.agxLabel
    Friend WithEvents cboCommodityType As GARDENIA.AEDropDownInteger
    Friend WithEvents lblCommodityType As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCode = New MELRAREN.agxLabel()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.txtDescription = New MELRAREN.agxTextBox()
        Me.lblDescription = New MELRAREN.agxLabel()
        Me.txtAgriStabilityCode = New MELRAREN.agxTextBox()
        Me.lblCommodityTypeLabel = New MELRAREN.agxLabel()
        Me.cboCommodityType = New GARDENIA.AEDropDownInteger()
        Me.lblCommodityType = New System.Windows.Forms.Label()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgriStabilityCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCommodityType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCode
        '
        Me.lblCode.agxText = "!!Code:"
        Me.lblCode.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCode.BackColor = System.Drawing.Color.Transparent
        Me.lblCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCode.Location = New System.Drawing.Point(8, 12)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(116, 20)
        Me.lblCode.TabIndex = 0
        Me.lblCode.Text = "!!Code:"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(526, 129)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "!!&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(445, 129)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "!!&Save"
        '
        'txtDescription
        '
        Me.txtDescription.agxMaxLength = 30
        Me.txtDescription.AutoSize = False
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtDescription.Location = New System.Drawing.Point(128, 40)
        Me.txtDescription.MaxLength = 30
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(472, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = Nothing
        Me.txtDescription.TextDetached = True
        Me.txtDescription.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'lblDescription
        '
        Me.lblDescription.agxText = "!!Description:"
        Me.lblDescription.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(8, 40)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(116, 20)
        Me.lblDescription.TabIndex = 39
        Me.lblDescription.Text = "!!Description:"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAgriStabilityCode
        '
        Me.txtAgriStabilityCode.agxMaxLength = 32767
        Me.txtAgriStabilityCode.AutoSize = False
        Me.txtAgriStabilityCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAgriStabilityCode.Location = New System.Drawing.Point(128, 12)
        Me.txtAgriStabilityCode.Name = "txtAgriStabilityCode"
        Me.txtAgriStabilityCode.Size = New System.Drawing.Size(88, 20)
        Me.txtAgriStabilityCode.TabIndex = 0
        Me.txtAgriStabilityCode.Tag = Nothing
        Me.txtAgriStabilityCode.TextDetached = True
        Me.txtAgriStabilityCode.Value = "0"
        '
        'lblCommodityTypeLabel
        '
        Me.lblCommodityTypeLabel.agxText = "!!Commodity type:"
        Me.lblCommodityTypeLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCommodityTypeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblCommodityTypeLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCommodityTypeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCommodityTypeLabel.Location = New System.Drawing.Point(8, 68)
        Me.lblCommodityTypeLabel.Name = "lblCommodityTypeLabel"
        Me.lblCommodityTypeLabel.Size = New System.Drawing.Size(116, 20)
        Me.lblCommodityTypeLabel.TabIndex = 42
        Me.lblCommodityTypeLabel.Text = "!!Commodity type:"
        Me.lblCommodityTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCommodityType
        '
        Me.cboCommodityType.Location = New System.Drawing.Point(128, 68)
        Me.cboCommodityType.Name = "cboCommodityType"
        Me.cboCommodityType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCommodityType.Size = New System.Drawing.Size(204, 20)
        Me.cboCommodityType.TabIndex = 2
        '
        'lblCommodityType
        '
        Me.lblCommodityType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCommodityType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCommodityType.Location = New System.Drawing.Point(128, 68)
        Me.lblCommodityType.Name = "lblCommodityType"
        Me.lblCommodityType.Size = New System.Drawing.Size(211, 20)
        Me.lblCommodityType.TabIndex = 5017
        Me.lblCommodityType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmAgriStabilityCommodityEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(609, 159)
        Me.Controls.Add(Me.lblCommodityType)
        Me.Controls.Add(Me.lblCommodityTypeLabel)
        Me.Controls.Add(Me.cboCommodityType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtAgriStabilityCode)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmAgriStabilityCommodityEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Edit"
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgriStabilityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCommodityType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
