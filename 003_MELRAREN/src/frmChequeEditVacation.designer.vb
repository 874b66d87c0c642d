<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChequeEditVacation
    Inherits MELRAREN.frmBase

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnRecap As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents ctxtAccruedVacation As MELRAREN.agxTextBoxNumeric
  Friend WithEvents ctxtVacationPaid As MELRAREN.agxTextBoxNumeric
    Friend WithEvents ctxtNetAmt As MELRAREN.agxTextBoxNumeric
    Friend WithEvents ctxtChequeNumber As MELRAREN.agxTextBox
    Friend WithEvents txtMemo As MELRAREN.agxTextBox
    Friend WithEvents lblMemo As MELRAREN.agxLabel
    Friend WithEvents txtQuantity As MELRAREN.agxTextBoxNumeric
    Friend WithEvents lblQuantity As MELRAREN.agxLabel
    Friend WithEvents flxDeductions As MELRAREN.agxFlexGrid
  Friend WithEvents lblEmployeeName As System.Windows.Forms.Label
    Friend WithEvents lblAccruedVacationLabel As System.Windows.Forms.Label
    Friend WithEvents lblVacationPaidLabel As System.Windows.Forms.Label
    Friend WithEvents lblChequeNumberLabel As System.Windows.Forms.Label
    Friend WithEvents lblChequeDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblNetAmountLabel As System.Windows.Forms.Label

  'Required by the Windows Form Designer 
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChequeEditVacation))
    Me.btnRecap = New GARDENIA.AEButton()
    Me.btnCancel = New GARDENIA.AEButton()
    Me.btnSave = New GARDENIA.AEButton()
    Me.lblAccruedVacationLabel = New System.Windows.Forms.Label()
    Me.lblVacationPaidLabel = New System.Windows.Forms.Label()
    Me.lblNetAmountLabel = New System.Windows.Forms.Label()
    Me.lblChequeDateLabel = New System.Windows.Forms.Label()
    Me.lblChequeNumberLabel = New System.Windows.Forms.Label()
    Me.lblEmployeeName = New System.Windows.Forms.Label()
    Me.txtMemo = New MELRAREN.agxTextBox()
    Me.lblMemo = New MELRAREN.agxLabel()
    Me.ctxtAccruedVacation = New MELRAREN.agxTextBoxNumeric()
    Me.ctxtNetAmt = New MELRAREN.agxTextBoxNumeric()
    Me.ctxtVacationPaid = New MELRAREN.agxTextBoxNumeric()
    Me.ctxtChequeNumber = New MELRAREN.agxTextBox()
    Me.flxDeductions = New MELRAREN.agxFlexGrid()
    Me.txtQuantity = New MELRAREN.agxTextBoxNumeric()
    Me.lblQuantity = New MELRAREN.agxLabel()
    Me.lblChequeDate = New System.Windows.Forms.Label()
    CType(Me.txtMemo,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.ctxtAccruedVacation,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.ctxtNetAmt,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.ctxtVacationPaid,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.ctxtChequeNumber,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.flxDeductions,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.txtQuantity,System.ComponentModel.ISupportInitialize).BeginInit
    Me.SuspendLayout
    '
    'btnRecap
    '
    Me.btnRecap.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnRecap.Appearance.Options.UseForeColor = true
    Me.btnRecap.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnRecap.Location = New System.Drawing.Point(313, 384)
    Me.btnRecap.Name = "btnRecap"
    Me.btnRecap.Size = New System.Drawing.Size(75, 23)
    Me.btnRecap.TabIndex = 100
    Me.btnRecap.Text = "&Recap"
    '
    'btnCancel
    '
    Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnCancel.Appearance.Options.UseForeColor = true
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnCancel.Location = New System.Drawing.Point(474, 384)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 102
    Me.btnCancel.Text = "&Cancel"
    '
    'btnSave
    '
    Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnSave.Appearance.Options.UseForeColor = true
    Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnSave.Location = New System.Drawing.Point(394, 384)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(75, 23)
    Me.btnSave.TabIndex = 101
    Me.btnSave.Text = "&Save"
    '
    'lblAccruedVacationLabel
    '
    Me.lblAccruedVacationLabel.AutoSize = true
    Me.lblAccruedVacationLabel.BackColor = System.Drawing.Color.Transparent
    Me.lblAccruedVacationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblAccruedVacationLabel.Location = New System.Drawing.Point(9, 111)
    Me.lblAccruedVacationLabel.Name = "lblAccruedVacationLabel"
    Me.lblAccruedVacationLabel.Size = New System.Drawing.Size(50, 13)
    Me.lblAccruedVacationLabel.TabIndex = 2
    Me.lblAccruedVacationLabel.Text = "Accrued:"
    Me.lblAccruedVacationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblVacationPaidLabel
    '
    Me.lblVacationPaidLabel.AutoSize = true
    Me.lblVacationPaidLabel.BackColor = System.Drawing.Color.Transparent
    Me.lblVacationPaidLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblVacationPaidLabel.Location = New System.Drawing.Point(9, 134)
    Me.lblVacationPaidLabel.Name = "lblVacationPaidLabel"
    Me.lblVacationPaidLabel.Size = New System.Drawing.Size(126, 13)
    Me.lblVacationPaidLabel.TabIndex = 0
    Me.lblVacationPaidLabel.Text = "Amount of vacation pay:"
    Me.lblVacationPaidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblNetAmountLabel
    '
    Me.lblNetAmountLabel.BackColor = System.Drawing.Color.Transparent
    Me.lblNetAmountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblNetAmountLabel.Location = New System.Drawing.Point(9, 337)
    Me.lblNetAmountLabel.Name = "lblNetAmountLabel"
    Me.lblNetAmountLabel.Size = New System.Drawing.Size(227, 20)
    Me.lblNetAmountLabel.TabIndex = 7
    Me.lblNetAmountLabel.Text = "Net amount:"
    Me.lblNetAmountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChequeDateLabel
    '
    Me.lblChequeDateLabel.AutoSize = true
    Me.lblChequeDateLabel.BackColor = System.Drawing.Color.Transparent
    Me.lblChequeDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblChequeDateLabel.Location = New System.Drawing.Point(9, 88)
    Me.lblChequeDateLabel.Name = "lblChequeDateLabel"
    Me.lblChequeDateLabel.Size = New System.Drawing.Size(34, 13)
    Me.lblChequeDateLabel.TabIndex = 3
    Me.lblChequeDateLabel.Text = "Date:"
    Me.lblChequeDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChequeNumberLabel
    '
    Me.lblChequeNumberLabel.AutoSize = true
    Me.lblChequeNumberLabel.BackColor = System.Drawing.Color.Transparent
    Me.lblChequeNumberLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblChequeNumberLabel.Location = New System.Drawing.Point(9, 42)
    Me.lblChequeNumberLabel.Name = "lblChequeNumberLabel"
    Me.lblChequeNumberLabel.Size = New System.Drawing.Size(61, 13)
    Me.lblChequeNumberLabel.TabIndex = 1
    Me.lblChequeNumberLabel.Text = "Reference:"
    Me.lblChequeNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblEmployeeName
    '
    Me.lblEmployeeName.AutoSize = true
    Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold)
    Me.lblEmployeeName.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblEmployeeName.Location = New System.Drawing.Point(6, 9)
    Me.lblEmployeeName.Name = "lblEmployeeName"
    Me.lblEmployeeName.Size = New System.Drawing.Size(173, 19)
    Me.lblEmployeeName.TabIndex = 0
    Me.lblEmployeeName.Text = "Employee Name Here"
    '
    'txtMemo
    '
    Me.txtMemo.agxMaxLength = 32767
    Me.txtMemo.AutoSize = false
    Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.txtMemo.Location = New System.Drawing.Point(255, 61)
    Me.txtMemo.Multiline = true
    Me.txtMemo.Name = "txtMemo"
    Me.txtMemo.Size = New System.Drawing.Size(202, 20)
    Me.txtMemo.TabIndex = 1
    Me.txtMemo.Tag = Nothing
    Me.txtMemo.TextDetached = true
    '
    'lblMemo
    '
    Me.lblMemo.agxAutoSize = true
    Me.lblMemo.agxText = "!!Memo:!!"
    Me.lblMemo.AutoSize = true
    Me.lblMemo.BackColor = System.Drawing.Color.Transparent
    Me.lblMemo.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.lblMemo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblMemo.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblMemo.Location = New System.Drawing.Point(9, 65)
    Me.lblMemo.Name = "lblMemo"
    Me.lblMemo.Size = New System.Drawing.Size(55, 13)
    Me.lblMemo.TabIndex = 44
    Me.lblMemo.Text = "!!Memo:!!"
    '
    'ctxtAccruedVacation
    '
    Me.ctxtAccruedVacation.agxText = "ctxtAccruedVacation"
    Me.ctxtAccruedVacation.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.ctxtAccruedVacation.AutoSize = false
    Me.ctxtAccruedVacation.Enabled = false
    Me.ctxtAccruedVacation.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.ctxtAccruedVacation.Location = New System.Drawing.Point(255, 107)
    Me.ctxtAccruedVacation.Name = "ctxtAccruedVacation"
    Me.ctxtAccruedVacation.Size = New System.Drawing.Size(90, 20)
    Me.ctxtAccruedVacation.TabIndex = 3
    Me.ctxtAccruedVacation.Tag = Nothing
    Me.ctxtAccruedVacation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.ctxtAccruedVacation.Value = New Decimal(New Integer() {0, 0, 0, 0})
    Me.ctxtAccruedVacation.VisibleButtons = CType(0,C1.Win.C1Input.DropDownControlButtonFlags)
    '
    'ctxtNetAmt
    '
    Me.ctxtNetAmt.agxText = "ctxtNetAmt"
    Me.ctxtNetAmt.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.ctxtNetAmt.AutoSize = false
    Me.ctxtNetAmt.Enabled = false
    Me.ctxtNetAmt.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.ctxtNetAmt.Location = New System.Drawing.Point(255, 337)
    Me.ctxtNetAmt.Name = "ctxtNetAmt"
    Me.ctxtNetAmt.Size = New System.Drawing.Size(90, 20)
    Me.ctxtNetAmt.TabIndex = 8
    Me.ctxtNetAmt.Tag = Nothing
    Me.ctxtNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.ctxtNetAmt.Value = New Decimal(New Integer() {0, 0, 0, 0})
    Me.ctxtNetAmt.VisibleButtons = CType(0,C1.Win.C1Input.DropDownControlButtonFlags)
    '
    'ctxtVacationPaid
    '
    Me.ctxtVacationPaid.agxText = "ctxtVacationPaid"
    Me.ctxtVacationPaid.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.ctxtVacationPaid.AutoSize = false
    Me.ctxtVacationPaid.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.ctxtVacationPaid.Location = New System.Drawing.Point(255, 130)
    Me.ctxtVacationPaid.Name = "ctxtVacationPaid"
    Me.ctxtVacationPaid.Size = New System.Drawing.Size(90, 20)
    Me.ctxtVacationPaid.TabIndex = 4
    Me.ctxtVacationPaid.Tag = Nothing
    Me.ctxtVacationPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.ctxtVacationPaid.Value = New Decimal(New Integer() {0, 0, 0, 0})
    Me.ctxtVacationPaid.VisibleButtons = CType(0,C1.Win.C1Input.DropDownControlButtonFlags)
    '
    'ctxtChequeNumber
    '
    Me.ctxtChequeNumber.agxMaxLength = 32767
    Me.ctxtChequeNumber.AutoSize = false
    Me.ctxtChequeNumber.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.ctxtChequeNumber.Location = New System.Drawing.Point(255, 38)
    Me.ctxtChequeNumber.Name = "ctxtChequeNumber"
    Me.ctxtChequeNumber.Size = New System.Drawing.Size(90, 20)
    Me.ctxtChequeNumber.TabIndex = 0
    Me.ctxtChequeNumber.Tag = Nothing
    Me.ctxtChequeNumber.TextDetached = true
    '
    'flxDeductions
    '
    Me.flxDeductions.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
    Me.flxDeductions.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
    Me.flxDeductions.ColumnInfo = "10,1,0,0,0,100,Columns:"
    Me.flxDeductions.Location = New System.Drawing.Point(9, 190)
    Me.flxDeductions.Name = "flxDeductions"
    Me.flxDeductions.Rows.DefaultSize = 20
    Me.flxDeductions.Size = New System.Drawing.Size(538, 136)
    Me.flxDeductions.StyleInfo = resources.GetString("flxDeductions.StyleInfo")
    Me.flxDeductions.TabIndex = 6
    '
    'txtQuantity
    '
    Me.txtQuantity.agxText = "txtQuantity"
    Me.txtQuantity.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.txtQuantity.AutoSize = false
    Me.txtQuantity.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.txtQuantity.Location = New System.Drawing.Point(254, 153)
    Me.txtQuantity.Name = "txtQuantity"
    Me.txtQuantity.Size = New System.Drawing.Size(90, 20)
    Me.txtQuantity.TabIndex = 5
    Me.txtQuantity.Tag = Nothing
    Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtQuantity.Value = New Decimal(New Integer() {0, 0, 0, 0})
    Me.txtQuantity.VisibleButtons = CType(0,C1.Win.C1Input.DropDownControlButtonFlags)
    '
    'lblQuantity
    '
    Me.lblQuantity.agxAutoSize = true
    Me.lblQuantity.agxText = "!!Hours away from work:"
    Me.lblQuantity.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblQuantity.AutoSize = true
    Me.lblQuantity.BackColor = System.Drawing.Color.Transparent
    Me.lblQuantity.Font = New System.Drawing.Font("Tahoma", 8!)
    Me.lblQuantity.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblQuantity.Location = New System.Drawing.Point(8, 157)
    Me.lblQuantity.Name = "lblQuantity"
    Me.lblQuantity.Size = New System.Drawing.Size(127, 13)
    Me.lblQuantity.TabIndex = 103
    Me.lblQuantity.Text = "!!Hours away from work:"
    Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChequeDate
    '
    Me.lblChequeDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChequeDate.Location = New System.Drawing.Point(255, 84)
    Me.lblChequeDate.Name = "lblChequeDate"
    Me.lblChequeDate.Size = New System.Drawing.Size(90, 20)
    Me.lblChequeDate.TabIndex = 104
    Me.lblChequeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'frmChequeEditVacation
    '
    Me.AEDialog = true
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(554, 413)
    Me.Controls.Add(Me.lblChequeDate)
    Me.Controls.Add(Me.txtQuantity)
    Me.Controls.Add(Me.lblQuantity)
    Me.Controls.Add(Me.txtMemo)
    Me.Controls.Add(Me.lblMemo)
    Me.Controls.Add(Me.ctxtAccruedVacation)
    Me.Controls.Add(Me.ctxtNetAmt)
    Me.Controls.Add(Me.lblAccruedVacationLabel)
    Me.Controls.Add(Me.lblNetAmountLabel)
    Me.Controls.Add(Me.ctxtVacationPaid)
    Me.Controls.Add(Me.lblVacationPaidLabel)
    Me.Controls.Add(Me.btnRecap)
    Me.Controls.Add(Me.lblChequeDateLabel)
    Me.Controls.Add(Me.ctxtChequeNumber)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.lblChequeNumberLabel)
    Me.Controls.Add(Me.btnSave)
    Me.Controls.Add(Me.lblEmployeeName)
    Me.Controls.Add(Me.flxDeductions)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.Name = "frmChequeEditVacation"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Edit Vacation Paycheque"
    CType(Me.txtMemo,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.ctxtAccruedVacation,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.ctxtNetAmt,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.ctxtVacationPaid,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.ctxtChequeNumber,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.flxDeductions,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.txtQuantity,System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
  Friend WithEvents lblChequeDate As Label
End Class
