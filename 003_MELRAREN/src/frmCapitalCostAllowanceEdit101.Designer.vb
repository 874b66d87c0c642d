<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalCostAllowanceEdit101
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblBeginningBalanceLabel = New System.Windows.Forms.Label()
        Me.lblAccumDepAccountLabel = New System.Windows.Forms.Label()
        Me.lblBookValueAccountLabel = New System.Windows.Forms.Label()
        Me.lblUserCCARateLabel = New System.Windows.Forms.Label()
        Me.lblMaxCCARateLabel = New System.Windows.Forms.Label()
        Me.lblPurchaseAmountLabel = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.txtBeginningBalance = New agxTextBoxNumeric()
        Me.lblPurchaseAmount = New agxLabel()
        Me.txtMaxCCARate = New agxTextBoxNumeric()
        Me.txtUserCCARate = New agxTextBoxNumeric()
        Me.grpYearDetails = New agxGroupBox()
        Me.lblInfo2 = New agxLabel()
        Me.bizBookValueAccountID = New AEPickerLabelAccount()
        Me.bizAccumDepAccountID = New AEPickerLabelAccount()
        CType(Me.txtBeginningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxCCARate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserCCARate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYearDetails.SuspendLayout()
        CType(Me.bizBookValueAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAccumDepAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(324, 246)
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
        Me.btnCancel.Location = New System.Drawing.Point(405, 246)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'lblBeginningBalanceLabel
        '
        Me.lblBeginningBalanceLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblBeginningBalanceLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBeginningBalanceLabel.Location = New System.Drawing.Point(6, 16)
        Me.lblBeginningBalanceLabel.Name = "lblBeginningBalanceLabel"
        Me.lblBeginningBalanceLabel.Size = New System.Drawing.Size(275, 26)
        Me.lblBeginningBalanceLabel.TabIndex = 0
        Me.lblBeginningBalanceLabel.Text = "Beginning undepreciated capital cost:"
        Me.lblBeginningBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccumDepAccountLabel
        '
        Me.lblAccumDepAccountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccumDepAccountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccumDepAccountLabel.Location = New System.Drawing.Point(12, 88)
        Me.lblAccumDepAccountLabel.Name = "lblAccumDepAccountLabel"
        Me.lblAccumDepAccountLabel.Size = New System.Drawing.Size(180, 22)
        Me.lblAccumDepAccountLabel.TabIndex = 4
        Me.lblAccumDepAccountLabel.Text = "Accumulated depreciation account:"
        Me.lblAccumDepAccountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBookValueAccountLabel
        '
        Me.lblBookValueAccountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblBookValueAccountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBookValueAccountLabel.Location = New System.Drawing.Point(12, 62)
        Me.lblBookValueAccountLabel.Name = "lblBookValueAccountLabel"
        Me.lblBookValueAccountLabel.Size = New System.Drawing.Size(180, 22)
        Me.lblBookValueAccountLabel.TabIndex = 1
        Me.lblBookValueAccountLabel.Text = "Book value account:"
        Me.lblBookValueAccountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUserCCARateLabel
        '
        Me.lblUserCCARateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblUserCCARateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUserCCARateLabel.Location = New System.Drawing.Point(6, 96)
        Me.lblUserCCARateLabel.Name = "lblUserCCARateLabel"
        Me.lblUserCCARateLabel.Size = New System.Drawing.Size(275, 22)
        Me.lblUserCCARateLabel.TabIndex = 6
        Me.lblUserCCARateLabel.Text = "User depreciation rate:"
        Me.lblUserCCARateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxCCARateLabel
        '
        Me.lblMaxCCARateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblMaxCCARateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMaxCCARateLabel.Location = New System.Drawing.Point(6, 70)
        Me.lblMaxCCARateLabel.Name = "lblMaxCCARateLabel"
        Me.lblMaxCCARateLabel.Size = New System.Drawing.Size(275, 22)
        Me.lblMaxCCARateLabel.TabIndex = 4
        Me.lblMaxCCARateLabel.Text = "Maximum depreciation rate:"
        Me.lblMaxCCARateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPurchaseAmountLabel
        '
        Me.lblPurchaseAmountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseAmountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPurchaseAmountLabel.Location = New System.Drawing.Point(6, 45)
        Me.lblPurchaseAmountLabel.Name = "lblPurchaseAmountLabel"
        Me.lblPurchaseAmountLabel.Size = New System.Drawing.Size(275, 22)
        Me.lblPurchaseAmountLabel.TabIndex = 2
        Me.lblPurchaseAmountLabel.Text = "Purchase amount:"
        Me.lblPurchaseAmountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInfo
        '
        Me.lblInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfo.Location = New System.Drawing.Point(12, 8)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(468, 22)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Enter the CCA information for this capital asset. "
        '
        'txtBeginningBalance
        '
        Me.txtBeginningBalance.agxText = "txtBeginningBalance"
        Me.txtBeginningBalance.agxValue = New Decimal(0)
        Me.txtBeginningBalance.AutoSize = False
        Me.txtBeginningBalance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtBeginningBalance.Location = New System.Drawing.Point(287, 20)
        Me.txtBeginningBalance.Name = "txtBeginningBalance"
        Me.txtBeginningBalance.Size = New System.Drawing.Size(153, 20)
        Me.txtBeginningBalance.TabIndex = 0
        Me.txtBeginningBalance.Tag = Nothing
        Me.txtBeginningBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBeginningBalance.Value = New Decimal(0)
        Me.txtBeginningBalance.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lblPurchaseAmount
        '
        Me.lblPurchaseAmount.agxBackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaseAmount.agxBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPurchaseAmount.agxTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPurchaseAmount.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaseAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPurchaseAmount.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPurchaseAmount.Location = New System.Drawing.Point(287, 46)
        Me.lblPurchaseAmount.Name = "lblPurchaseAmount"
        Me.lblPurchaseAmount.Size = New System.Drawing.Size(153, 20)
        Me.lblPurchaseAmount.TabIndex = 1
        Me.lblPurchaseAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaxCCARate
        '
        Me.txtMaxCCARate.agxText = "txtMaxCCARate"
        Me.txtMaxCCARate.agxValue = New Decimal(0)
        Me.txtMaxCCARate.AutoSize = False
        Me.txtMaxCCARate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtMaxCCARate.Location = New System.Drawing.Point(287, 72)
        Me.txtMaxCCARate.Name = "txtMaxCCARate"
        Me.txtMaxCCARate.Size = New System.Drawing.Size(153, 20)
        Me.txtMaxCCARate.TabIndex = 2
        Me.txtMaxCCARate.Tag = Nothing
        Me.txtMaxCCARate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaxCCARate.Value = New Decimal(0)
        Me.txtMaxCCARate.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'txtUserCCARate
        '
        Me.txtUserCCARate.agxText = "txtUserCCARate"
        Me.txtUserCCARate.agxValue = New Decimal(0)
        Me.txtUserCCARate.AutoSize = False
        Me.txtUserCCARate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtUserCCARate.Location = New System.Drawing.Point(287, 98)
        Me.txtUserCCARate.Name = "txtUserCCARate"
        Me.txtUserCCARate.Size = New System.Drawing.Size(153, 20)
        Me.txtUserCCARate.TabIndex = 3
        Me.txtUserCCARate.Tag = Nothing
        Me.txtUserCCARate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUserCCARate.Value = New Decimal(0)
        Me.txtUserCCARate.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'grpYearDetails
        '
        Me.grpYearDetails.agxText = "!!Details for 2012"
        Me.grpYearDetails.Controls.Add(Me.lblBeginningBalanceLabel)
        Me.grpYearDetails.Controls.Add(Me.lblPurchaseAmountLabel)
        Me.grpYearDetails.Controls.Add(Me.lblMaxCCARateLabel)
        Me.grpYearDetails.Controls.Add(Me.lblPurchaseAmount)
        Me.grpYearDetails.Controls.Add(Me.lblUserCCARateLabel)
        Me.grpYearDetails.Controls.Add(Me.txtBeginningBalance)
        Me.grpYearDetails.Controls.Add(Me.txtMaxCCARate)
        Me.grpYearDetails.Controls.Add(Me.txtUserCCARate)
        Me.grpYearDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpYearDetails.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpYearDetails.Location = New System.Drawing.Point(15, 116)
        Me.grpYearDetails.Name = "grpYearDetails"
        Me.grpYearDetails.Size = New System.Drawing.Size(465, 124)
        Me.grpYearDetails.TabIndex = 2
        Me.grpYearDetails.TabStop = False
        Me.grpYearDetails.Text = "!!Details for 2012"
        '
        'lblInfo2
        '
        Me.lblInfo2.agxText = "The user depreciation rate can be any value between zero and the maximum rate set " &
    "by the CRA."
        Me.lblInfo2.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblInfo2.Location = New System.Drawing.Point(12, 30)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(468, 26)
        Me.lblInfo2.TabIndex = 10
        Me.lblInfo2.Text = "The user depreciation rate can be any value between zero and the maximum rate set " &
    "by the CRA."
        '
        'bizBookValueAccountID
        '
        Me.bizBookValueAccountID.AEValue = ""
        Me.bizBookValueAccountID.Location = New System.Drawing.Point(198, 63)
        Me.bizBookValueAccountID.Name = "bizBookValueAccountID"
        Me.bizBookValueAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizBookValueAccountID.Size = New System.Drawing.Size(282, 20)
        Me.bizBookValueAccountID.TabIndex = 0
        '
        'bizAccumDepAccountID
        '
        Me.bizAccumDepAccountID.AEValue = ""
        Me.bizAccumDepAccountID.Location = New System.Drawing.Point(198, 89)
        Me.bizAccumDepAccountID.Name = "bizAccumDepAccountID"
        Me.bizAccumDepAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizAccumDepAccountID.Size = New System.Drawing.Size(282, 20)
        Me.bizAccumDepAccountID.TabIndex = 1
        '
        'frmCapitalCostAllowanceEdit101
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(492, 276)
        Me.Controls.Add(Me.bizAccumDepAccountID)
        Me.Controls.Add(Me.bizBookValueAccountID)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.grpYearDetails)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblAccumDepAccountLabel)
        Me.Controls.Add(Me.lblBookValueAccountLabel)
        Me.Controls.Add(Me.lblInfo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCapitalCostAllowanceEdit101"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Class 10.1 CCA Information"
        CType(Me.txtBeginningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxCCARate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserCCARate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYearDetails.ResumeLayout(False)
        CType(Me.bizBookValueAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAccumDepAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblPurchaseAmount As agxLabel
    Friend WithEvents txtMaxCCARate As agxTextBoxNumeric
    Friend WithEvents txtUserCCARate As agxTextBoxNumeric
    Friend WithEvents grpYearDetails As agxGroupBox
    Friend WithEvents lblInfo2 As agxLabel
    Friend WithEvents txtBeginningBalance As agxTextBoxNumeric
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblPurchaseAmountLabel As System.Windows.Forms.Label
    Friend WithEvents lblMaxCCARateLabel As System.Windows.Forms.Label
    Friend WithEvents lblUserCCARateLabel As System.Windows.Forms.Label
    Friend WithEvents lblBookValueAccountLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccumDepAccountLabel As System.Windows.Forms.Label
    Friend WithEvents lblBeginningBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents bizBookValueAccountID As AEPickerLabelAccount
    Friend WithEvents bizAccumDepAccountID As AEPickerLabelAccount

End Class
