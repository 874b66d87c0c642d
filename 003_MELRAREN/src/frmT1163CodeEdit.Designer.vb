<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmT1163CodeEdit
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblReportSection As MELRAREN.agxLabel
    Friend WithEvents lblCode As MELRAREN.agxLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents txtDescription As MELRAREN.agxTextBox
    Friend WithEvents lblDescription As MELRAREN.agxLabel
    Friend WithEvents txtCode As MELRAREN.agxTextBoxNumeric
    Friend WithEvents chkShowOnAgriStabilitySupplementary As GARDENIA.AECheckEdit
    Friend WithEvents lblAccountType As MELRAREN.agxLabel
    Friend WithEvents cboAccountType As GARDENIA.AEDropDownString
    Friend WithEvents cboReportSection As GARDENIA.AEDropDownString

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblReportSection = New MELRAREN.agxLabel()
        Me.lblCode = New MELRAREN.agxLabel()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.txtDescription = New MELRAREN.agxTextBox()
        Me.lblDescription = New MELRAREN.agxLabel()
        Me.cboReportSection = New GARDENIA.AEDropDownString()
        Me.txtCode = New MELRAREN.agxTextBoxNumeric()
        Me.chkShowOnAgriStabilitySupplementary = New GARDENIA.AECheckEdit()
        Me.lblAccountType = New MELRAREN.agxLabel()
        Me.cboAccountType = New GARDENIA.AEDropDownString()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReportSection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowOnAgriStabilitySupplementary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAccountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblReportSection
        '
        Me.lblReportSection.agxText = "!!Report section:"
        Me.lblReportSection.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblReportSection.BackColor = System.Drawing.Color.Transparent
        Me.lblReportSection.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblReportSection.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReportSection.Location = New System.Drawing.Point(8, 96)
        Me.lblReportSection.Name = "lblReportSection"
        Me.lblReportSection.Size = New System.Drawing.Size(116, 20)
        Me.lblReportSection.TabIndex = 6
        Me.lblReportSection.Text = "!!Report section:"
        Me.lblReportSection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btnCancel.Location = New System.Drawing.Point(526, 178)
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
        Me.btnSave.Location = New System.Drawing.Point(445, 178)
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
        Me.txtDescription.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Middle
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
        'cboReportSection
        '
        Me.cboReportSection.Location = New System.Drawing.Point(128, 96)
        Me.cboReportSection.Name = "cboReportSection"
        Me.cboReportSection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReportSection.Size = New System.Drawing.Size(424, 20)
        Me.cboReportSection.TabIndex = 3
        '
        'txtCode
        '
        Me.txtCode.agxText = "txtCode"
        Me.txtCode.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCode.AutoSize = False
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCode.Location = New System.Drawing.Point(128, 12)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(80, 20)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Tag = Nothing
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCode.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCode.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'chkShowOnAgriStabilitySupplementary
        '
        Me.chkShowOnAgriStabilitySupplementary.EnterMoveNextControl = True
        Me.chkShowOnAgriStabilitySupplementary.Location = New System.Drawing.Point(126, 123)
        Me.chkShowOnAgriStabilitySupplementary.Name = "chkShowOnAgriStabilitySupplementary"
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.Options.UseBackColor = True
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.Options.UseFont = True
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowOnAgriStabilitySupplementary.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowOnAgriStabilitySupplementary.Properties.AutoWidth = True
        Me.chkShowOnAgriStabilitySupplementary.Properties.Caption = "!! Show on AgriStability Supplementary"
        Me.chkShowOnAgriStabilitySupplementary.Properties.FullFocusRect = True
        Me.chkShowOnAgriStabilitySupplementary.Size = New System.Drawing.Size(209, 19)
        Me.chkShowOnAgriStabilitySupplementary.TabIndex = 4
        '
        'lblAccountType
        '
        Me.lblAccountType.agxText = "!!Account type:"
        Me.lblAccountType.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAccountType.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountType.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAccountType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountType.Location = New System.Drawing.Point(8, 68)
        Me.lblAccountType.Name = "lblAccountType"
        Me.lblAccountType.Size = New System.Drawing.Size(116, 20)
        Me.lblAccountType.TabIndex = 42
        Me.lblAccountType.Text = "!!Account type:"
        Me.lblAccountType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboAccountType
        '
        Me.cboAccountType.Location = New System.Drawing.Point(128, 68)
        Me.cboAccountType.Name = "cboAccountType"
        Me.cboAccountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccountType.Size = New System.Drawing.Size(204, 20)
        Me.cboAccountType.TabIndex = 2
        '
        'frmT1163CodeEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(609, 208)
        Me.Controls.Add(Me.lblAccountType)
        Me.Controls.Add(Me.cboAccountType)
        Me.Controls.Add(Me.chkShowOnAgriStabilitySupplementary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblReportSection)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.cboReportSection)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmT1163CodeEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Edit"
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReportSection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowOnAgriStabilitySupplementary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAccountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
