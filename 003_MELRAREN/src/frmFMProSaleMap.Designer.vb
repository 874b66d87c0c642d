<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFMProSaleMap
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents lblRebatesTitle As System.Windows.Forms.Label
    Friend WithEvents lblDeductionsTitle As System.Windows.Forms.Label
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblAdjustmentLabel As System.Windows.Forms.Label
    Friend WithEvents lblCardNoLabel As System.Windows.Forms.Label
    Friend WithEvents lblAcctNoLabel As System.Windows.Forms.Label
    Friend WithEvents lblRebate2Label As System.Windows.Forms.Label
    Friend WithEvents lblRebate1Label As System.Windows.Forms.Label
    Friend WithEvents lblDeduction6Label As System.Windows.Forms.Label
    Friend WithEvents lblDeduction5Label As System.Windows.Forms.Label
    Friend WithEvents lblDeduction4Label As System.Windows.Forms.Label
    Friend WithEvents lblDeduction3Label As System.Windows.Forms.Label
    Friend WithEvents lblDeduction2Label As System.Windows.Forms.Label
    Friend WithEvents lblDeduction1Label As System.Windows.Forms.Label
    Friend WithEvents lblTransactionType As System.Windows.Forms.Label
    Friend WithEvents cboDocType As GARDENIA.AEDropDownString
    Friend WithEvents lblCropIncomeAccount As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDeduction1Label = New System.Windows.Forms.Label
        Me.lblDeduction2Label = New System.Windows.Forms.Label
        Me.lblDeduction3Label = New System.Windows.Forms.Label
        Me.lblDeduction4Label = New System.Windows.Forms.Label
        Me.lblDeduction5Label = New System.Windows.Forms.Label
        Me.lblDeduction6Label = New System.Windows.Forms.Label
        Me.lblRebate1Label = New System.Windows.Forms.Label
        Me.lblRebate2Label = New System.Windows.Forms.Label
        Me.lblCropIncomeAccount = New System.Windows.Forms.Label
        Me.lblDeductionsTitle = New System.Windows.Forms.Label
        Me.lblRebatesTitle = New System.Windows.Forms.Label
        Me.lblAcctNoLabel = New System.Windows.Forms.Label
        Me.cboDocType = New GARDENIA.AEDropDownString
        Me.lblTransactionType = New System.Windows.Forms.Label
        Me.btnCancel = New GARDENIA.AEButton
        Me.btnOk = New GARDENIA.AEButton
        Me.lblCardNoLabel = New System.Windows.Forms.Label
        Me.lblAdjustmentLabel = New System.Windows.Forms.Label
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.bizCustomer = New AEPickerLabelContact
        Me.bizIncome = New AEPickerLabelAccount
        Me.bizDeduction1 = New AEPickerLabelAccount
        Me.bizDeduction2 = New AEPickerLabelAccount
        Me.bizDeduction3 = New AEPickerLabelAccount
        Me.bizDeduction4 = New AEPickerLabelAccount
        Me.bizDeduction5 = New AEPickerLabelAccount
        Me.bizDeduction6 = New AEPickerLabelAccount
        Me.bizRebate1 = New AEPickerLabelAccount
        Me.bizRebate2 = New AEPickerLabelAccount
        Me.bizAdjustment = New AEPickerLabelAccount
        CType(Me.cboDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizIncome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizDeduction1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizDeduction2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizDeduction3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizDeduction4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizDeduction5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizDeduction6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizRebate1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizRebate2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAdjustment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDeduction1Label
        '
        Me.lblDeduction1Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction1Label.Location = New System.Drawing.Point(8, 183)
        Me.lblDeduction1Label.Name = "lblDeduction1Label"
        Me.lblDeduction1Label.Size = New System.Drawing.Size(204, 21)
        Me.lblDeduction1Label.TabIndex = 153
        Me.lblDeduction1Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeduction1Label.UseMnemonic = False
        '
        'lblDeduction2Label
        '
        Me.lblDeduction2Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction2Label.Location = New System.Drawing.Point(8, 208)
        Me.lblDeduction2Label.Name = "lblDeduction2Label"
        Me.lblDeduction2Label.Size = New System.Drawing.Size(204, 21)
        Me.lblDeduction2Label.TabIndex = 154
        Me.lblDeduction2Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeduction2Label.UseMnemonic = False
        '
        'lblDeduction3Label
        '
        Me.lblDeduction3Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction3Label.Location = New System.Drawing.Point(8, 233)
        Me.lblDeduction3Label.Name = "lblDeduction3Label"
        Me.lblDeduction3Label.Size = New System.Drawing.Size(204, 21)
        Me.lblDeduction3Label.TabIndex = 155
        Me.lblDeduction3Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeduction3Label.UseMnemonic = False
        '
        'lblDeduction4Label
        '
        Me.lblDeduction4Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction4Label.Location = New System.Drawing.Point(8, 258)
        Me.lblDeduction4Label.Name = "lblDeduction4Label"
        Me.lblDeduction4Label.Size = New System.Drawing.Size(204, 21)
        Me.lblDeduction4Label.TabIndex = 156
        Me.lblDeduction4Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeduction4Label.UseMnemonic = False
        '
        'lblDeduction5Label
        '
        Me.lblDeduction5Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction5Label.Location = New System.Drawing.Point(8, 283)
        Me.lblDeduction5Label.Name = "lblDeduction5Label"
        Me.lblDeduction5Label.Size = New System.Drawing.Size(204, 21)
        Me.lblDeduction5Label.TabIndex = 157
        Me.lblDeduction5Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeduction5Label.UseMnemonic = False
        '
        'lblDeduction6Label
        '
        Me.lblDeduction6Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeduction6Label.Location = New System.Drawing.Point(8, 308)
        Me.lblDeduction6Label.Name = "lblDeduction6Label"
        Me.lblDeduction6Label.Size = New System.Drawing.Size(204, 21)
        Me.lblDeduction6Label.TabIndex = 158
        Me.lblDeduction6Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeduction6Label.UseMnemonic = False
        '
        'lblRebate1Label
        '
        Me.lblRebate1Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRebate1Label.Location = New System.Drawing.Point(8, 349)
        Me.lblRebate1Label.Name = "lblRebate1Label"
        Me.lblRebate1Label.Size = New System.Drawing.Size(204, 21)
        Me.lblRebate1Label.TabIndex = 159
        Me.lblRebate1Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRebate1Label.UseMnemonic = False
        '
        'lblRebate2Label
        '
        Me.lblRebate2Label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRebate2Label.Location = New System.Drawing.Point(8, 373)
        Me.lblRebate2Label.Name = "lblRebate2Label"
        Me.lblRebate2Label.Size = New System.Drawing.Size(204, 21)
        Me.lblRebate2Label.TabIndex = 160
        Me.lblRebate2Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRebate2Label.UseMnemonic = False
        '
        'lblCropIncomeAccount
        '
        Me.lblCropIncomeAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCropIncomeAccount.Location = New System.Drawing.Point(8, 113)
        Me.lblCropIncomeAccount.Name = "lblCropIncomeAccount"
        Me.lblCropIncomeAccount.Size = New System.Drawing.Size(444, 21)
        Me.lblCropIncomeAccount.TabIndex = 161
        Me.lblCropIncomeAccount.Text = "Crop Income Account"
        Me.lblCropIncomeAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCropIncomeAccount.UseMnemonic = False
        '
        'lblDeductionsTitle
        '
        Me.lblDeductionsTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeductionsTitle.Location = New System.Drawing.Point(8, 162)
        Me.lblDeductionsTitle.Name = "lblDeductionsTitle"
        Me.lblDeductionsTitle.Size = New System.Drawing.Size(448, 21)
        Me.lblDeductionsTitle.TabIndex = 162
        Me.lblDeductionsTitle.Text = "Deductions"
        Me.lblDeductionsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeductionsTitle.UseMnemonic = False
        '
        'lblRebatesTitle
        '
        Me.lblRebatesTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRebatesTitle.Location = New System.Drawing.Point(8, 328)
        Me.lblRebatesTitle.Name = "lblRebatesTitle"
        Me.lblRebatesTitle.Size = New System.Drawing.Size(204, 21)
        Me.lblRebatesTitle.TabIndex = 163
        Me.lblRebatesTitle.Text = "Rebates"
        Me.lblRebatesTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRebatesTitle.UseMnemonic = False
        '
        'lblAcctNoLabel
        '
        Me.lblAcctNoLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcctNoLabel.Location = New System.Drawing.Point(8, 134)
        Me.lblAcctNoLabel.Name = "lblAcctNoLabel"
        Me.lblAcctNoLabel.Size = New System.Drawing.Size(204, 21)
        Me.lblAcctNoLabel.TabIndex = 152
        Me.lblAcctNoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAcctNoLabel.UseMnemonic = False
        '
        'cboDocType
        '
        Me.cboDocType.Location = New System.Drawing.Point(215, 59)
        Me.cboDocType.Name = "cboDocType"
        Me.cboDocType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDocType.Properties.Appearance.Options.UseFont = True
        Me.cboDocType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDocType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboDocType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDocType.Size = New System.Drawing.Size(148, 20)
        Me.cboDocType.TabIndex = 0
        '
        'lblTransactionType
        '
        Me.lblTransactionType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransactionType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransactionType.Location = New System.Drawing.Point(8, 58)
        Me.lblTransactionType.Name = "lblTransactionType"
        Me.lblTransactionType.Size = New System.Drawing.Size(204, 21)
        Me.lblTransactionType.TabIndex = 164
        Me.lblTransactionType.Text = "Transaction type:"
        Me.lblTransactionType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTransactionType.UseMnemonic = False
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(415, 438)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(334, 438)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 12
        Me.btnOk.Text = "&OK"
        '
        'lblCardNoLabel
        '
        Me.lblCardNoLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardNoLabel.Location = New System.Drawing.Point(8, 85)
        Me.lblCardNoLabel.Name = "lblCardNoLabel"
        Me.lblCardNoLabel.Size = New System.Drawing.Size(204, 21)
        Me.lblCardNoLabel.TabIndex = 166
        Me.lblCardNoLabel.Text = "Customer:"
        Me.lblCardNoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCardNoLabel.UseMnemonic = False
        '
        'lblAdjustmentLabel
        '
        Me.lblAdjustmentLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjustmentLabel.Location = New System.Drawing.Point(8, 403)
        Me.lblAdjustmentLabel.Name = "lblAdjustmentLabel"
        Me.lblAdjustmentLabel.Size = New System.Drawing.Size(204, 21)
        Me.lblAdjustmentLabel.TabIndex = 179
        Me.lblAdjustmentLabel.Text = "Adjustment:"
        Me.lblAdjustmentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAdjustmentLabel.UseMnemonic = False
        '
        'lblInstructions
        '
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Location = New System.Drawing.Point(5, 3)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(487, 52)
        Me.lblInstructions.TabIndex = 181
        '
        'bizCustomer
        '
        Me.bizCustomer.AEValue = ""
        Me.bizCustomer.Location = New System.Drawing.Point(215, 86)
        Me.bizCustomer.Name = "bizCustomer"
        Me.bizCustomer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizCustomer.Size = New System.Drawing.Size(275, 20)
        Me.bizCustomer.TabIndex = 1
        '
        'bizIncome
        '
        Me.bizIncome.AEValue = ""
        Me.bizIncome.Location = New System.Drawing.Point(215, 134)
        Me.bizIncome.Name = "bizIncome"
        Me.bizIncome.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizIncome.Size = New System.Drawing.Size(275, 20)
        Me.bizIncome.TabIndex = 2
        '
        'bizDeduction1
        '
        Me.bizDeduction1.AEValue = ""
        Me.bizDeduction1.Location = New System.Drawing.Point(215, 184)
        Me.bizDeduction1.Name = "bizDeduction1"
        Me.bizDeduction1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizDeduction1.Size = New System.Drawing.Size(275, 20)
        Me.bizDeduction1.TabIndex = 3
        '
        'bizDeduction2
        '
        Me.bizDeduction2.AEValue = ""
        Me.bizDeduction2.Location = New System.Drawing.Point(215, 209)
        Me.bizDeduction2.Name = "bizDeduction2"
        Me.bizDeduction2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizDeduction2.Size = New System.Drawing.Size(275, 20)
        Me.bizDeduction2.TabIndex = 4
        '
        'bizDeduction3
        '
        Me.bizDeduction3.AEValue = ""
        Me.bizDeduction3.Location = New System.Drawing.Point(215, 234)
        Me.bizDeduction3.Name = "bizDeduction3"
        Me.bizDeduction3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizDeduction3.Size = New System.Drawing.Size(275, 20)
        Me.bizDeduction3.TabIndex = 5
        '
        'bizDeduction4
        '
        Me.bizDeduction4.AEValue = ""
        Me.bizDeduction4.Location = New System.Drawing.Point(215, 259)
        Me.bizDeduction4.Name = "bizDeduction4"
        Me.bizDeduction4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizDeduction4.Size = New System.Drawing.Size(275, 20)
        Me.bizDeduction4.TabIndex = 6
        '
        'bizDeduction5
        '
        Me.bizDeduction5.AEValue = ""
        Me.bizDeduction5.Location = New System.Drawing.Point(215, 284)
        Me.bizDeduction5.Name = "bizDeduction5"
        Me.bizDeduction5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizDeduction5.Size = New System.Drawing.Size(275, 20)
        Me.bizDeduction5.TabIndex = 7
        '
        'bizDeduction6
        '
        Me.bizDeduction6.AEValue = ""
        Me.bizDeduction6.Location = New System.Drawing.Point(215, 309)
        Me.bizDeduction6.Name = "bizDeduction6"
        Me.bizDeduction6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizDeduction6.Size = New System.Drawing.Size(275, 20)
        Me.bizDeduction6.TabIndex = 8
        '
        'bizRebate1
        '
        Me.bizRebate1.AEValue = ""
        Me.bizRebate1.Location = New System.Drawing.Point(215, 350)
        Me.bizRebate1.Name = "bizRebate1"
        Me.bizRebate1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizRebate1.Size = New System.Drawing.Size(275, 20)
        Me.bizRebate1.TabIndex = 9
        '
        'bizRebate2
        '
        Me.bizRebate2.AEValue = ""
        Me.bizRebate2.Location = New System.Drawing.Point(215, 374)
        Me.bizRebate2.Name = "bizRebate2"
        Me.bizRebate2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizRebate2.Size = New System.Drawing.Size(275, 20)
        Me.bizRebate2.TabIndex = 10
        '
        'bizAdjustment
        '
        Me.bizAdjustment.AEValue = ""
        Me.bizAdjustment.Location = New System.Drawing.Point(215, 404)
        Me.bizAdjustment.Name = "bizAdjustment"
        Me.bizAdjustment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bizAdjustment.Size = New System.Drawing.Size(275, 20)
        Me.bizAdjustment.TabIndex = 11
        '
        'frmFMProSaleMap
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(500, 473)
        Me.Controls.Add(Me.bizAdjustment)
        Me.Controls.Add(Me.bizRebate2)
        Me.Controls.Add(Me.bizRebate1)
        Me.Controls.Add(Me.bizDeduction6)
        Me.Controls.Add(Me.bizDeduction5)
        Me.Controls.Add(Me.bizDeduction4)
        Me.Controls.Add(Me.bizDeduction3)
        Me.Controls.Add(Me.bizDeduction2)
        Me.Controls.Add(Me.bizDeduction1)
        Me.Controls.Add(Me.bizIncome)
        Me.Controls.Add(Me.bizCustomer)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.lblAdjustmentLabel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblTransactionType)
        Me.Controls.Add(Me.lblRebatesTitle)
        Me.Controls.Add(Me.lblDeductionsTitle)
        Me.Controls.Add(Me.lblCropIncomeAccount)
        Me.Controls.Add(Me.lblRebate2Label)
        Me.Controls.Add(Me.lblRebate1Label)
        Me.Controls.Add(Me.lblDeduction6Label)
        Me.Controls.Add(Me.lblDeduction5Label)
        Me.Controls.Add(Me.lblDeduction4Label)
        Me.Controls.Add(Me.lblDeduction3Label)
        Me.Controls.Add(Me.lblDeduction2Label)
        Me.Controls.Add(Me.lblDeduction1Label)
        Me.Controls.Add(Me.lblAcctNoLabel)
        Me.Controls.Add(Me.cboDocType)
        Me.Controls.Add(Me.lblCardNoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmFMProSaleMap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Map Sale"
        CType(Me.cboDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizIncome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizDeduction1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizDeduction2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizDeduction3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizDeduction4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizDeduction5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizDeduction6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizRebate1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizRebate2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAdjustment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bizCustomer As AEPickerLabelContact
    Friend WithEvents bizIncome As AEPickerLabelAccount
    Friend WithEvents bizDeduction1 As AEPickerLabelAccount
    Friend WithEvents bizDeduction2 As AEPickerLabelAccount
    Friend WithEvents bizDeduction3 As AEPickerLabelAccount
    Friend WithEvents bizDeduction4 As AEPickerLabelAccount
    Friend WithEvents bizDeduction5 As AEPickerLabelAccount
    Friend WithEvents bizDeduction6 As AEPickerLabelAccount
    Friend WithEvents bizRebate1 As AEPickerLabelAccount
    Friend WithEvents bizRebate2 As AEPickerLabelAccount
    Friend WithEvents bizAdjustment As AEPickerLabelAccount
End Class
