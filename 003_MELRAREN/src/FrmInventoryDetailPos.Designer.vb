<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryDetailPos
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblInvTransType As System.Windows.Forms.Label
    Friend WithEvents lblDetailLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblDetailLabel = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.lblInvTransType = New System.Windows.Forms.Label()
        Me.cboInvTransType = New GARDENIA.AEDropDownString()
        Me.bizAgristabilityCommodityID = New MELRAREN.AEPickerLookupAgristability()
        CType(Me.cboInvTransType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAgristabilityCommodityID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.Location = New System.Drawing.Point(401, 120)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(481, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'lblDetailLabel
        '
        Me.lblDetailLabel.Location = New System.Drawing.Point(8, 52)
        Me.lblDetailLabel.Name = "lblDetailLabel"
        Me.lblDetailLabel.Size = New System.Drawing.Size(96, 16)
        Me.lblDetailLabel.TabIndex = 22
        Me.lblDetailLabel.Text = "Grade:"
        Me.lblDetailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccount
        '
        Me.lblAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccount.Location = New System.Drawing.Point(8, 12)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(547, 20)
        Me.lblAccount.TabIndex = 22
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvTransType
        '
        Me.lblInvTransType.Location = New System.Drawing.Point(8, 78)
        Me.lblInvTransType.Name = "lblInvTransType"
        Me.lblInvTransType.Size = New System.Drawing.Size(96, 16)
        Me.lblInvTransType.TabIndex = 0
        Me.lblInvTransType.Text = "Year:"
        Me.lblInvTransType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboInvTransType
        '
        Me.cboInvTransType.Location = New System.Drawing.Point(108, 79)
        Me.cboInvTransType.Name = "cboInvTransType"
        Me.cboInvTransType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInvTransType.Size = New System.Drawing.Size(187, 20)
        Me.cboInvTransType.TabIndex = 1
        '
        'bizAgristabilityCommodityID
        '
        Me.bizAgristabilityCommodityID.AEValue = ""
        Me.bizAgristabilityCommodityID.Location = New System.Drawing.Point(108, 53)
        Me.bizAgristabilityCommodityID.Name = "bizAgristabilityCommodityID"
        Me.bizAgristabilityCommodityID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizAgristabilityCommodityID.Size = New System.Drawing.Size(448, 20)
        Me.bizAgristabilityCommodityID.TabIndex = 0
        '
        'frmInventoryDetailPos
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(563, 150)
        Me.Controls.Add(Me.bizAgristabilityCommodityID)
        Me.Controls.Add(Me.cboInvTransType)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.lblInvTransType)
        Me.Controls.Add(Me.lblDetailLabel)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "frmInventoryDetailPos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Detail"
        CType(Me.cboInvTransType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAgristabilityCommodityID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboInvTransType As GARDENIA.AEDropDownString
    Friend WithEvents bizAgristabilityCommodityID As AEPickerLookupAgristability
End Class
