<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChequeEditPayroll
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
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnRecap As GARDENIA.AEButton
    Friend WithEvents ctxtChequeNumber As agxTextBox
    Friend WithEvents ctxtVacRetAmt As agxTextBoxNumeric
    Friend WithEvents ctxtAdvRep As agxTextBoxNumeric
    Friend WithEvents cflxMain As agxFlexGrid
    Friend WithEvents txtMemo As agxTextBox
    Friend WithEvents lblMemo As agxLabel
    Friend WithEvents lblVacPaidLabel As System.Windows.Forms.Label
    Friend WithEvents lblVacAccrued As System.Windows.Forms.Label
    Friend WithEvents lblAdvRep As System.Windows.Forms.Label
    Friend WithEvents lblVacPaid As System.Windows.Forms.Label
    Friend WithEvents lblAdvAccrued As System.Windows.Forms.Label
    Friend WithEvents lblNetAmount As System.Windows.Forms.Label
    Friend WithEvents lblChequeDate As System.Windows.Forms.Label
    Friend WithEvents lblNetAmountLabel As System.Windows.Forms.Label
    Friend WithEvents lblChequeDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeName As System.Windows.Forms.Label
    Friend WithEvents grpVacationPaid As System.Windows.Forms.GroupBox
    Friend WithEvents grpVacationRetained As System.Windows.Forms.GroupBox
    Friend WithEvents lblVacRetAmtLabel As System.Windows.Forms.Label
    Friend WithEvents lblVacAccruedLabel As System.Windows.Forms.Label
    Friend WithEvents lblAdvAccruedLabel As System.Windows.Forms.Label
    Friend WithEvents lblAdvRepLabel As System.Windows.Forms.Label
    Friend WithEvents grpAdvanceRepayment As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChequeEditPayroll))
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnRecap = New GARDENIA.AEButton()
        Me.grpAdvanceRepayment = New System.Windows.Forms.GroupBox()
        Me.lblAdvAccrued = New System.Windows.Forms.Label()
        Me.lblAdvAccruedLabel = New System.Windows.Forms.Label()
        Me.lblAdvRepLabel = New System.Windows.Forms.Label()
        Me.ctxtAdvRep = New agxTextBoxNumeric()
        Me.lblAdvRep = New System.Windows.Forms.Label()
        Me.grpVacationRetained = New System.Windows.Forms.GroupBox()
        Me.lblVacAccrued = New System.Windows.Forms.Label()
        Me.lblVacAccruedLabel = New System.Windows.Forms.Label()
        Me.ctxtVacRetAmt = New agxTextBoxNumeric()
        Me.lblVacRetAmtLabel = New System.Windows.Forms.Label()
        Me.grpVacationPaid = New System.Windows.Forms.GroupBox()
        Me.lblVacPaid = New System.Windows.Forms.Label()
        Me.lblVacPaidLabel = New System.Windows.Forms.Label()
        Me.lblEmployeeName = New System.Windows.Forms.Label()
        Me.lblReferenceLabel = New System.Windows.Forms.Label()
        Me.lblChequeDateLabel = New System.Windows.Forms.Label()
        Me.lblNetAmountLabel = New System.Windows.Forms.Label()
        Me.lblChequeDate = New System.Windows.Forms.Label()
        Me.lblNetAmount = New System.Windows.Forms.Label()
        Me.txtMemo = New agxTextBox()
        Me.lblMemo = New agxLabel()
        Me.cflxMain = New agxFlexGrid()
        Me.ctxtChequeNumber = New agxTextBox()
        Me.grpAdvanceRepayment.SuspendLayout()
        CType(Me.ctxtAdvRep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVacationRetained.SuspendLayout()
        CType(Me.ctxtVacRetAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVacationPaid.SuspendLayout()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtChequeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(622, 441)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(541, 441)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        '
        'btnRecap
        '
        Me.btnRecap.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecap.Appearance.Options.UseForeColor = True
        Me.btnRecap.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecap.Location = New System.Drawing.Point(460, 441)
        Me.btnRecap.Name = "btnRecap"
        Me.btnRecap.Size = New System.Drawing.Size(75, 23)
        Me.btnRecap.TabIndex = 6
        Me.btnRecap.Text = "&Recap"
        '
        'grpAdvanceRepayment
        '
        Me.grpAdvanceRepayment.Controls.Add(Me.lblAdvAccrued)
        Me.grpAdvanceRepayment.Controls.Add(Me.lblAdvAccruedLabel)
        Me.grpAdvanceRepayment.Controls.Add(Me.lblAdvRepLabel)
        Me.grpAdvanceRepayment.Controls.Add(Me.ctxtAdvRep)
        Me.grpAdvanceRepayment.Controls.Add(Me.lblAdvRep)
        Me.grpAdvanceRepayment.Location = New System.Drawing.Point(341, 346)
        Me.grpAdvanceRepayment.Name = "grpAdvanceRepayment"
        Me.grpAdvanceRepayment.Size = New System.Drawing.Size(355, 80)
        Me.grpAdvanceRepayment.TabIndex = 4
        Me.grpAdvanceRepayment.TabStop = False
        Me.grpAdvanceRepayment.Text = "Advance repayment"
        '
        'lblAdvAccrued
        '
        Me.lblAdvAccrued.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdvAccrued.Location = New System.Drawing.Point(144, 48)
        Me.lblAdvAccrued.Name = "lblAdvAccrued"
        Me.lblAdvAccrued.Size = New System.Drawing.Size(100, 20)
        Me.lblAdvAccrued.TabIndex = 27
        Me.lblAdvAccrued.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAdvAccruedLabel
        '
        Me.lblAdvAccruedLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAdvAccruedLabel.Location = New System.Drawing.Point(8, 46)
        Me.lblAdvAccruedLabel.Name = "lblAdvAccruedLabel"
        Me.lblAdvAccruedLabel.Size = New System.Drawing.Size(136, 20)
        Me.lblAdvAccruedLabel.TabIndex = 2
        Me.lblAdvAccruedLabel.Text = "Accrued:"
        Me.lblAdvAccruedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdvRepLabel
        '
        Me.lblAdvRepLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAdvRepLabel.Location = New System.Drawing.Point(8, 22)
        Me.lblAdvRepLabel.Name = "lblAdvRepLabel"
        Me.lblAdvRepLabel.Size = New System.Drawing.Size(136, 20)
        Me.lblAdvRepLabel.TabIndex = 0
        Me.lblAdvRepLabel.Text = "Current amount:"
        Me.lblAdvRepLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtAdvRep
        '
        Me.ctxtAdvRep.agxText = "ctxtAdvRep"
        Me.ctxtAdvRep.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAdvRep.AutoSize = False
        Me.ctxtAdvRep.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtAdvRep.Location = New System.Drawing.Point(144, 24)
        Me.ctxtAdvRep.Name = "ctxtAdvRep"
        Me.ctxtAdvRep.Size = New System.Drawing.Size(100, 20)
        Me.ctxtAdvRep.TabIndex = 0
        Me.ctxtAdvRep.Tag = Nothing
        Me.ctxtAdvRep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtAdvRep.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAdvRep.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'lblAdvRep
        '
        Me.lblAdvRep.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdvRep.Location = New System.Drawing.Point(144, 24)
        Me.lblAdvRep.Name = "lblAdvRep"
        Me.lblAdvRep.Size = New System.Drawing.Size(100, 20)
        Me.lblAdvRep.TabIndex = 28
        Me.lblAdvRep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpVacationRetained
        '
        Me.grpVacationRetained.Controls.Add(Me.lblVacAccrued)
        Me.grpVacationRetained.Controls.Add(Me.lblVacAccruedLabel)
        Me.grpVacationRetained.Controls.Add(Me.ctxtVacRetAmt)
        Me.grpVacationRetained.Controls.Add(Me.lblVacRetAmtLabel)
        Me.grpVacationRetained.Location = New System.Drawing.Point(6, 346)
        Me.grpVacationRetained.Name = "grpVacationRetained"
        Me.grpVacationRetained.Size = New System.Drawing.Size(284, 80)
        Me.grpVacationRetained.TabIndex = 2
        Me.grpVacationRetained.TabStop = False
        Me.grpVacationRetained.Text = "Vacation pay"
        '
        'lblVacAccrued
        '
        Me.lblVacAccrued.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVacAccrued.Location = New System.Drawing.Point(197, 48)
        Me.lblVacAccrued.Name = "lblVacAccrued"
        Me.lblVacAccrued.Size = New System.Drawing.Size(82, 20)
        Me.lblVacAccrued.TabIndex = 28
        Me.lblVacAccrued.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVacAccruedLabel
        '
        Me.lblVacAccruedLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVacAccruedLabel.Location = New System.Drawing.Point(8, 48)
        Me.lblVacAccruedLabel.Name = "lblVacAccruedLabel"
        Me.lblVacAccruedLabel.Size = New System.Drawing.Size(184, 20)
        Me.lblVacAccruedLabel.TabIndex = 2
        Me.lblVacAccruedLabel.Text = "Accrued:"
        Me.lblVacAccruedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtVacRetAmt
        '
        Me.ctxtVacRetAmt.agxText = "ctxtVacRetAmt"
        Me.ctxtVacRetAmt.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtVacRetAmt.AutoSize = False
        Me.ctxtVacRetAmt.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtVacRetAmt.Location = New System.Drawing.Point(197, 24)
        Me.ctxtVacRetAmt.Name = "ctxtVacRetAmt"
        Me.ctxtVacRetAmt.Size = New System.Drawing.Size(82, 20)
        Me.ctxtVacRetAmt.TabIndex = 1
        Me.ctxtVacRetAmt.Tag = Nothing
        Me.ctxtVacRetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtVacRetAmt.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtVacRetAmt.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'lblVacRetAmtLabel
        '
        Me.lblVacRetAmtLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVacRetAmtLabel.Location = New System.Drawing.Point(8, 24)
        Me.lblVacRetAmtLabel.Name = "lblVacRetAmtLabel"
        Me.lblVacRetAmtLabel.Size = New System.Drawing.Size(184, 20)
        Me.lblVacRetAmtLabel.TabIndex = 0
        Me.lblVacRetAmtLabel.Text = "Retain:"
        Me.lblVacRetAmtLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpVacationPaid
        '
        Me.grpVacationPaid.Controls.Add(Me.lblVacPaid)
        Me.grpVacationPaid.Controls.Add(Me.lblVacPaidLabel)
        Me.grpVacationPaid.Location = New System.Drawing.Point(7, 346)
        Me.grpVacationPaid.Name = "grpVacationPaid"
        Me.grpVacationPaid.Size = New System.Drawing.Size(324, 80)
        Me.grpVacationPaid.TabIndex = 3
        Me.grpVacationPaid.TabStop = False
        Me.grpVacationPaid.Text = "Vacation pay"
        '
        'lblVacPaid
        '
        Me.lblVacPaid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVacPaid.Location = New System.Drawing.Point(217, 24)
        Me.lblVacPaid.Name = "lblVacPaid"
        Me.lblVacPaid.Size = New System.Drawing.Size(90, 20)
        Me.lblVacPaid.TabIndex = 28
        Me.lblVacPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVacPaidLabel
        '
        Me.lblVacPaidLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVacPaidLabel.Location = New System.Drawing.Point(8, 24)
        Me.lblVacPaidLabel.Name = "lblVacPaidLabel"
        Me.lblVacPaidLabel.Size = New System.Drawing.Size(208, 20)
        Me.lblVacPaidLabel.TabIndex = 0
        Me.lblVacPaidLabel.Text = "Include this on paycheque:"
        Me.lblVacPaidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeName.Location = New System.Drawing.Point(4, 9)
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Size = New System.Drawing.Size(272, 20)
        Me.lblEmployeeName.TabIndex = 0
        Me.lblEmployeeName.Text = "Employee Name"
        Me.lblEmployeeName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReferenceLabel
        '
        Me.lblReferenceLabel.AutoSize = True
        Me.lblReferenceLabel.Location = New System.Drawing.Point(6, 36)
        Me.lblReferenceLabel.Name = "lblReferenceLabel"
        Me.lblReferenceLabel.Size = New System.Drawing.Size(61, 13)
        Me.lblReferenceLabel.TabIndex = 23
        Me.lblReferenceLabel.Text = "Reference:"
        Me.lblReferenceLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblChequeDateLabel
        '
        Me.lblChequeDateLabel.AutoSize = True
        Me.lblChequeDateLabel.Location = New System.Drawing.Point(483, 36)
        Me.lblChequeDateLabel.Name = "lblChequeDateLabel"
        Me.lblChequeDateLabel.Size = New System.Drawing.Size(34, 13)
        Me.lblChequeDateLabel.TabIndex = 24
        Me.lblChequeDateLabel.Text = "Date:"
        Me.lblChequeDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNetAmountLabel
        '
        Me.lblNetAmountLabel.AutoSize = True
        Me.lblNetAmountLabel.Location = New System.Drawing.Point(593, 36)
        Me.lblNetAmountLabel.Name = "lblNetAmountLabel"
        Me.lblNetAmountLabel.Size = New System.Drawing.Size(67, 13)
        Me.lblNetAmountLabel.TabIndex = 25
        Me.lblNetAmountLabel.Text = "Net amount:"
        Me.lblNetAmountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChequeDate
        '
        Me.lblChequeDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChequeDate.Location = New System.Drawing.Point(484, 52)
        Me.lblChequeDate.Name = "lblChequeDate"
        Me.lblChequeDate.Size = New System.Drawing.Size(100, 20)
        Me.lblChequeDate.TabIndex = 26
        Me.lblChequeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNetAmount
        '
        Me.lblNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNetAmount.Location = New System.Drawing.Point(594, 52)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(100, 20)
        Me.lblNetAmount.TabIndex = 27
        Me.lblNetAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMemo
        '
        Me.txtMemo.agxMaxLength = 32767
        Me.txtMemo.AutoSize = False
        Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtMemo.Location = New System.Drawing.Point(114, 52)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(362, 20)
        Me.txtMemo.TabIndex = 1
        Me.txtMemo.Tag = Nothing
        Me.txtMemo.TextDetached = True
        '
        'lblMemo
        '
        Me.lblMemo.agxAutoSize = True
        Me.lblMemo.agxText = "!!Memo:!!"
        Me.lblMemo.agxTextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMemo.AutoSize = True
        Me.lblMemo.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMemo.Location = New System.Drawing.Point(113, 36)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(55, 13)
        Me.lblMemo.TabIndex = 46
        Me.lblMemo.Text = "!!Memo:!!"
        Me.lblMemo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cflxMain
        '
        Me.cflxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(6, 80)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 20
        Me.cflxMain.Size = New System.Drawing.Size(690, 252)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 2
        '
        'ctxtChequeNumber
        '
        Me.ctxtChequeNumber.agxMaxLength = 32767
        Me.ctxtChequeNumber.AutoSize = False
        Me.ctxtChequeNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtChequeNumber.Location = New System.Drawing.Point(6, 52)
        Me.ctxtChequeNumber.Name = "ctxtChequeNumber"
        Me.ctxtChequeNumber.Size = New System.Drawing.Size(100, 20)
        Me.ctxtChequeNumber.TabIndex = 0
        Me.ctxtChequeNumber.Tag = Nothing
        Me.ctxtChequeNumber.TextDetached = True
        '
        'frmChequeEditPayroll
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(703, 470)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.lblMemo)
        Me.Controls.Add(Me.lblNetAmount)
        Me.Controls.Add(Me.lblChequeDate)
        Me.Controls.Add(Me.lblNetAmountLabel)
        Me.Controls.Add(Me.lblChequeDateLabel)
        Me.Controls.Add(Me.lblReferenceLabel)
        Me.Controls.Add(Me.lblEmployeeName)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.grpAdvanceRepayment)
        Me.Controls.Add(Me.btnRecap)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.ctxtChequeNumber)
        Me.Controls.Add(Me.grpVacationPaid)
        Me.Controls.Add(Me.grpVacationRetained)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmChequeEditPayroll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Paycheque"
        Me.grpAdvanceRepayment.ResumeLayout(False)
        CType(Me.ctxtAdvRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVacationRetained.ResumeLayout(False)
        CType(Me.ctxtVacRetAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVacationPaid.ResumeLayout(False)
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtChequeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
