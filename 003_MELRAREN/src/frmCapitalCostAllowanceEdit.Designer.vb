<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalCostAllowanceEdit
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents txtMaxCCARate As agxTextBoxNumeric
    Friend WithEvents txtUserCCARate As agxTextBoxNumeric
    Friend WithEvents lblClassNumber As agxLabel
    Friend WithEvents txtClassNumber As agxTextBoxNumeric
    Friend WithEvents grpYearDetails As agxGroupBox
    Friend WithEvents txtBeginningBalance As agxTextBoxNumeric
    Friend WithEvents lblBeginningBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents lblMaxCCARateLabel As System.Windows.Forms.Label
    Friend WithEvents lblUserCCARateLabel As System.Windows.Forms.Label
    Friend WithEvents lblBookValueAccountLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccumDepAccountLabel As System.Windows.Forms.Label
    Friend WithEvents lblClassNumberLabel As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblClassNumberLabel = New System.Windows.Forms.Label()
        Me.lblAccumDepAccountLabel = New System.Windows.Forms.Label()
        Me.lblBookValueAccountLabel = New System.Windows.Forms.Label()
        Me.lblUserCCARateLabel = New System.Windows.Forms.Label()
        Me.lblMaxCCARateLabel = New System.Windows.Forms.Label()
        Me.lblBeginningBalanceLabel = New System.Windows.Forms.Label()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.txtBeginningBalance = New agxTextBoxNumeric()
        Me.txtMaxCCARate = New agxTextBoxNumeric()
        Me.txtUserCCARate = New agxTextBoxNumeric()
        Me.lblClassNumber = New agxLabel()
        Me.txtClassNumber = New agxTextBoxNumeric()
        Me.grpYearDetails = New agxGroupBox()
        Me.bizAccumDepAccountID = New AEPickerLabelAccount()
        Me.bizBookValueAccountID = New AEPickerLabelAccount()
        CType(Me.txtBeginningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxCCARate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserCCARate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClassNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYearDetails.SuspendLayout()
        CType(Me.bizAccumDepAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizBookValueAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblClassNumberLabel
        '
        Me.lblClassNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblClassNumberLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblClassNumberLabel.Location = New System.Drawing.Point(12, 11)
        Me.lblClassNumberLabel.Name = "lblClassNumberLabel"
        Me.lblClassNumberLabel.Size = New System.Drawing.Size(180, 20)
        Me.lblClassNumberLabel.TabIndex = 0
        Me.lblClassNumberLabel.Text = "Class:"
        Me.lblClassNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccumDepAccountLabel
        '
        Me.lblAccumDepAccountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccumDepAccountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccumDepAccountLabel.Location = New System.Drawing.Point(12, 64)
        Me.lblAccumDepAccountLabel.Name = "lblAccumDepAccountLabel"
        Me.lblAccumDepAccountLabel.Size = New System.Drawing.Size(180, 20)
        Me.lblAccumDepAccountLabel.TabIndex = 6
        Me.lblAccumDepAccountLabel.Text = "Accumulated depreciation account:"
        Me.lblAccumDepAccountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBookValueAccountLabel
        '
        Me.lblBookValueAccountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblBookValueAccountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBookValueAccountLabel.Location = New System.Drawing.Point(12, 38)
        Me.lblBookValueAccountLabel.Name = "lblBookValueAccountLabel"
        Me.lblBookValueAccountLabel.Size = New System.Drawing.Size(180, 20)
        Me.lblBookValueAccountLabel.TabIndex = 3
        Me.lblBookValueAccountLabel.Text = "Capital asset account:"
        Me.lblBookValueAccountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUserCCARateLabel
        '
        Me.lblUserCCARateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblUserCCARateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUserCCARateLabel.Location = New System.Drawing.Point(6, 68)
        Me.lblUserCCARateLabel.Name = "lblUserCCARateLabel"
        Me.lblUserCCARateLabel.Size = New System.Drawing.Size(275, 20)
        Me.lblUserCCARateLabel.TabIndex = 4
        Me.lblUserCCARateLabel.Text = "User CCA rate:"
        Me.lblUserCCARateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxCCARateLabel
        '
        Me.lblMaxCCARateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblMaxCCARateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMaxCCARateLabel.Location = New System.Drawing.Point(6, 42)
        Me.lblMaxCCARateLabel.Name = "lblMaxCCARateLabel"
        Me.lblMaxCCARateLabel.Size = New System.Drawing.Size(275, 20)
        Me.lblMaxCCARateLabel.TabIndex = 2
        Me.lblMaxCCARateLabel.Text = "Maximum CCA rate:"
        Me.lblMaxCCARateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBeginningBalanceLabel
        '
        Me.lblBeginningBalanceLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblBeginningBalanceLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBeginningBalanceLabel.Location = New System.Drawing.Point(6, 16)
        Me.lblBeginningBalanceLabel.Name = "lblBeginningBalanceLabel"
        Me.lblBeginningBalanceLabel.Size = New System.Drawing.Size(275, 20)
        Me.lblBeginningBalanceLabel.TabIndex = 0
        Me.lblBeginningBalanceLabel.Text = "Original balance:"
        Me.lblBeginningBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(325, 195)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(405, 195)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "&Cancel"
        '
        'txtBeginningBalance
        '
        Me.txtBeginningBalance.agxText = "txtBeginningBalance"
        Me.txtBeginningBalance.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBeginningBalance.AutoSize = False
        Me.txtBeginningBalance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtBeginningBalance.Location = New System.Drawing.Point(287, 19)
        Me.txtBeginningBalance.Name = "txtBeginningBalance"
        Me.txtBeginningBalance.Size = New System.Drawing.Size(153, 20)
        Me.txtBeginningBalance.TabIndex = 1
        Me.txtBeginningBalance.Tag = Nothing
        Me.txtBeginningBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBeginningBalance.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBeginningBalance.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'txtMaxCCARate
        '
        Me.txtMaxCCARate.agxText = "txtMaxCCARate"
        Me.txtMaxCCARate.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMaxCCARate.AutoSize = False
        Me.txtMaxCCARate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtMaxCCARate.Location = New System.Drawing.Point(287, 45)
        Me.txtMaxCCARate.Name = "txtMaxCCARate"
        Me.txtMaxCCARate.Size = New System.Drawing.Size(153, 20)
        Me.txtMaxCCARate.TabIndex = 3
        Me.txtMaxCCARate.Tag = Nothing
        Me.txtMaxCCARate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaxCCARate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMaxCCARate.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'txtUserCCARate
        '
        Me.txtUserCCARate.agxText = "txtUserCCARate"
        Me.txtUserCCARate.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUserCCARate.AutoSize = False
        Me.txtUserCCARate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtUserCCARate.Location = New System.Drawing.Point(287, 71)
        Me.txtUserCCARate.Name = "txtUserCCARate"
        Me.txtUserCCARate.Size = New System.Drawing.Size(153, 20)
        Me.txtUserCCARate.TabIndex = 5
        Me.txtUserCCARate.Tag = Nothing
        Me.txtUserCCARate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUserCCARate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUserCCARate.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lblClassNumber
        '
        Me.lblClassNumber.agxBackColor = System.Drawing.SystemColors.Control
        Me.lblClassNumber.agxBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClassNumber.agxTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblClassNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblClassNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClassNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblClassNumber.Location = New System.Drawing.Point(198, 12)
        Me.lblClassNumber.Name = "lblClassNumber"
        Me.lblClassNumber.Size = New System.Drawing.Size(50, 20)
        Me.lblClassNumber.TabIndex = 2
        Me.lblClassNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtClassNumber
        '
        Me.txtClassNumber.agxText = "txtClassNumber"
        Me.txtClassNumber.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtClassNumber.AutoSize = False
        Me.txtClassNumber.Culture = 127
        Me.txtClassNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtClassNumber.Location = New System.Drawing.Point(198, 12)
        Me.txtClassNumber.Name = "txtClassNumber"
        Me.txtClassNumber.Size = New System.Drawing.Size(50, 20)
        Me.txtClassNumber.TabIndex = 1
        Me.txtClassNumber.Tag = Nothing
        Me.txtClassNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtClassNumber.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtClassNumber.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'grpYearDetails
        '
        Me.grpYearDetails.agxText = "!!Details for 2012"
        Me.grpYearDetails.Controls.Add(Me.lblBeginningBalanceLabel)
        Me.grpYearDetails.Controls.Add(Me.lblMaxCCARateLabel)
        Me.grpYearDetails.Controls.Add(Me.lblUserCCARateLabel)
        Me.grpYearDetails.Controls.Add(Me.txtBeginningBalance)
        Me.grpYearDetails.Controls.Add(Me.txtMaxCCARate)
        Me.grpYearDetails.Controls.Add(Me.txtUserCCARate)
        Me.grpYearDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpYearDetails.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpYearDetails.Location = New System.Drawing.Point(12, 91)
        Me.grpYearDetails.Name = "grpYearDetails"
        Me.grpYearDetails.Size = New System.Drawing.Size(468, 95)
        Me.grpYearDetails.TabIndex = 9
        Me.grpYearDetails.TabStop = False
        Me.grpYearDetails.Text = "!!Details for 2012"
        '
        'bizAccumDepAccountID
        '
        Me.bizAccumDepAccountID.AEValue = ""
        Me.bizAccumDepAccountID.Location = New System.Drawing.Point(198, 64)
        Me.bizAccumDepAccountID.Name = "bizAccumDepAccountID"
        Me.bizAccumDepAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizAccumDepAccountID.Size = New System.Drawing.Size(282, 20)
        Me.bizAccumDepAccountID.TabIndex = 3
        '
        'bizBookValueAccountID
        '
        Me.bizBookValueAccountID.AEValue = ""
        Me.bizBookValueAccountID.Location = New System.Drawing.Point(198, 37)
        Me.bizBookValueAccountID.Name = "bizBookValueAccountID"
        Me.bizBookValueAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizBookValueAccountID.Size = New System.Drawing.Size(282, 20)
        Me.bizBookValueAccountID.TabIndex = 2
        '
        'frmCapitalCostAllowanceEdit
        '
        Me.AEAutoResizeNoGrids = True
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(492, 227)
        Me.Controls.Add(Me.bizAccumDepAccountID)
        Me.Controls.Add(Me.bizBookValueAccountID)
        Me.Controls.Add(Me.grpYearDetails)
        Me.Controls.Add(Me.txtClassNumber)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblClassNumberLabel)
        Me.Controls.Add(Me.lblAccumDepAccountLabel)
        Me.Controls.Add(Me.lblBookValueAccountLabel)
        Me.Controls.Add(Me.lblClassNumber)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCapitalCostAllowanceEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit CCA class"
        CType(Me.txtBeginningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxCCARate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserCCARate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClassNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYearDetails.ResumeLayout(False)
        CType(Me.bizAccumDepAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizBookValueAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizAccumDepAccountID As AEPickerLabelAccount
    Friend WithEvents bizBookValueAccountID As AEPickerLabelAccount

End Class
