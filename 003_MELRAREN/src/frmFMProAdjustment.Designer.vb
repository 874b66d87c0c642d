<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFMProAdjustment
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnRecord As GARDENIA.AEButton
    Friend WithEvents btnRecap As GARDENIA.AEButton
    Friend WithEvents lblQuantityLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInventoryType As System.Windows.Forms.Label
    Friend WithEvents lblNewBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents lblInvQty As System.Windows.Forms.Label
    Friend WithEvents lblInvDetail As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ctxtTransNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtDescription As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblInvUnitValue As System.Windows.Forms.Label
    Friend WithEvents lblNewBalance As System.Windows.Forms.Label
    Friend WithEvents ctxtInvUnitValue As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ctxtInvQty As C1.Win.C1Input.C1NumericEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInvQty = New System.Windows.Forms.Label()
        Me.lblInvUnitValue = New System.Windows.Forms.Label()
        Me.ctxtInvQty = New C1.Win.C1Input.C1NumericEdit()
        Me.ctxtInvUnitValue = New C1.Win.C1Input.C1NumericEdit()
        Me.lblNewBalance = New System.Windows.Forms.Label()
        Me.lblNewBalanceLabel = New System.Windows.Forms.Label()
        Me.lblInvDetail = New System.Windows.Forms.Label()
        Me.lblInventoryType = New System.Windows.Forms.Label()
        Me.ctxtDescription = New C1.Win.C1Input.C1TextBox()
        Me.ctxtTransNo = New C1.Win.C1Input.C1TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnRecord = New GARDENIA.AEButton()
        Me.btnRecap = New GARDENIA.AEButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblQuantityLabel = New System.Windows.Forms.Label()
        Me.bizAccount = New AEPickerLabelAccount()
        Me.txtTransactionDate = New GARDENIA.AEDateEdit()
        Me.cboInventoryType = New GARDENIA.AEDropDownString()
        Me.bizInvDetail1 = New AEPickerLookupAgristability()
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtInvUnitValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTransNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInventoryType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizInvDetail1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInvQty
        '
        Me.lblInvQty.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInvQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvQty.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvQty.Location = New System.Drawing.Point(10, 168)
        Me.lblInvQty.Name = "lblInvQty"
        Me.lblInvQty.Size = New System.Drawing.Size(186, 20)
        Me.lblInvQty.TabIndex = 108
        Me.lblInvQty.Text = "Inventory count:"
        Me.lblInvQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvUnitValue
        '
        Me.lblInvUnitValue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInvUnitValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvUnitValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvUnitValue.Location = New System.Drawing.Point(10, 192)
        Me.lblInvUnitValue.Name = "lblInvUnitValue"
        Me.lblInvUnitValue.Size = New System.Drawing.Size(186, 20)
        Me.lblInvUnitValue.TabIndex = 110
        Me.lblInvUnitValue.Text = "Value per inventory unit:"
        Me.lblInvUnitValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtInvQty
        '
        Me.ctxtInvQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtInvQty.Location = New System.Drawing.Point(200, 169)
        Me.ctxtInvQty.Name = "ctxtInvQty"
        Me.ctxtInvQty.Size = New System.Drawing.Size(104, 20)
        Me.ctxtInvQty.TabIndex = 7
        Me.ctxtInvQty.Tag = Nothing
        '
        'ctxtInvUnitValue
        '
        Me.ctxtInvUnitValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtInvUnitValue.Location = New System.Drawing.Point(200, 193)
        Me.ctxtInvUnitValue.Name = "ctxtInvUnitValue"
        Me.ctxtInvUnitValue.Size = New System.Drawing.Size(104, 20)
        Me.ctxtInvUnitValue.TabIndex = 8
        Me.ctxtInvUnitValue.Tag = Nothing
        '
        'lblNewBalance
        '
        Me.lblNewBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewBalance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewBalance.Location = New System.Drawing.Point(200, 217)
        Me.lblNewBalance.Name = "lblNewBalance"
        Me.lblNewBalance.Size = New System.Drawing.Size(104, 20)
        Me.lblNewBalance.TabIndex = 9
        Me.lblNewBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNewBalanceLabel
        '
        Me.lblNewBalanceLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblNewBalanceLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewBalanceLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewBalanceLabel.Location = New System.Drawing.Point(10, 216)
        Me.lblNewBalanceLabel.Name = "lblNewBalanceLabel"
        Me.lblNewBalanceLabel.Size = New System.Drawing.Size(186, 20)
        Me.lblNewBalanceLabel.TabIndex = 5
        Me.lblNewBalanceLabel.Text = "Total value:"
        Me.lblNewBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvDetail
        '
        Me.lblInvDetail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInvDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvDetail.Location = New System.Drawing.Point(10, 145)
        Me.lblInvDetail.Name = "lblInvDetail"
        Me.lblInvDetail.Size = New System.Drawing.Size(186, 20)
        Me.lblInvDetail.TabIndex = 110
        Me.lblInvDetail.Text = "Grade:"
        Me.lblInvDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInventoryType
        '
        Me.lblInventoryType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInventoryType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInventoryType.Location = New System.Drawing.Point(10, 121)
        Me.lblInventoryType.Name = "lblInventoryType"
        Me.lblInventoryType.Size = New System.Drawing.Size(186, 20)
        Me.lblInventoryType.TabIndex = 108
        Me.lblInventoryType.Text = "Transaction type:"
        Me.lblInventoryType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtDescription
        '
        Me.ctxtDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtDescription.Location = New System.Drawing.Point(182, 78)
        Me.ctxtDescription.Name = "ctxtDescription"
        Me.ctxtDescription.Size = New System.Drawing.Size(326, 20)
        Me.ctxtDescription.TabIndex = 3
        Me.ctxtDescription.Tag = Nothing
        '
        'ctxtTransNo
        '
        Me.ctxtTransNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtTransNo.Location = New System.Drawing.Point(116, 78)
        Me.ctxtTransNo.Name = "ctxtTransNo"
        Me.ctxtTransNo.Size = New System.Drawing.Size(60, 20)
        Me.ctxtTransNo.TabIndex = 2
        Me.ctxtTransNo.Tag = Nothing
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(114, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "Reference:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(10, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(181, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 20)
        Me.Label5.TabIndex = 139
        Me.Label5.Text = "Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnRecord
        '
        Me.btnRecord.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecord.Appearance.Options.UseForeColor = True
        Me.btnRecord.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecord.Location = New System.Drawing.Point(439, 267)
        Me.btnRecord.Name = "btnRecord"
        Me.btnRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnRecord.TabIndex = 11
        Me.btnRecord.Text = "&Record"
        '
        'btnRecap
        '
        Me.btnRecap.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecap.Appearance.Options.UseForeColor = True
        Me.btnRecap.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecap.Location = New System.Drawing.Point(358, 267)
        Me.btnRecap.Name = "btnRecap"
        Me.btnRecap.Size = New System.Drawing.Size(75, 23)
        Me.btnRecap.TabIndex = 10
        Me.btnRecap.Text = "Rec&ap"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "Account:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblQuantityLabel
        '
        Me.lblQuantityLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantityLabel.Location = New System.Drawing.Point(306, 168)
        Me.lblQuantityLabel.Name = "lblQuantityLabel"
        Me.lblQuantityLabel.Size = New System.Drawing.Size(110, 20)
        Me.lblQuantityLabel.TabIndex = 7
        Me.lblQuantityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bizAccount
        '
        Me.bizAccount.AEValue = ""
        Me.bizAccount.Location = New System.Drawing.Point(10, 29)
        Me.bizAccount.Name = "bizAccount"
        Me.bizAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizAccount.Size = New System.Drawing.Size(498, 20)
        Me.bizAccount.TabIndex = 0
        '
        'txtTransactionDate
        '
        Me.txtTransactionDate.AEHelpMessage = Nothing
        Me.txtTransactionDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtTransactionDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtTransactionDate.Location = New System.Drawing.Point(10, 78)
        Me.txtTransactionDate.Name = "txtTransactionDate"
        Me.txtTransactionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Size = New System.Drawing.Size(100, 20)
        Me.txtTransactionDate.TabIndex = 1
        '
        'cboInventoryType
        '
        Me.cboInventoryType.Location = New System.Drawing.Point(200, 121)
        Me.cboInventoryType.Name = "cboInventoryType"
        Me.cboInventoryType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInventoryType.Size = New System.Drawing.Size(170, 20)
        Me.cboInventoryType.TabIndex = 4
        '
        'bizInvDetail1
        '
        Me.bizInvDetail1.AEValue = ""
        Me.bizInvDetail1.Location = New System.Drawing.Point(200, 145)
        Me.bizInvDetail1.Name = "bizInvDetail1"
        Me.bizInvDetail1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizInvDetail1.Size = New System.Drawing.Size(308, 20)
        Me.bizInvDetail1.TabIndex = 5
        '
        'frmFMProAdjustment
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(518, 296)
        Me.Controls.Add(Me.bizInvDetail1)
        Me.Controls.Add(Me.cboInventoryType)
        Me.Controls.Add(Me.txtTransactionDate)
        Me.Controls.Add(Me.bizAccount)
        Me.Controls.Add(Me.lblQuantityLabel)
        Me.Controls.Add(Me.btnRecord)
        Me.Controls.Add(Me.btnRecap)
        Me.Controls.Add(Me.ctxtDescription)
        Me.Controls.Add(Me.ctxtTransNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ctxtInvUnitValue)
        Me.Controls.Add(Me.lblInvUnitValue)
        Me.Controls.Add(Me.lblNewBalance)
        Me.Controls.Add(Me.ctxtInvQty)
        Me.Controls.Add(Me.lblNewBalanceLabel)
        Me.Controls.Add(Me.lblInvQty)
        Me.Controls.Add(Me.lblInvDetail)
        Me.Controls.Add(Me.lblInventoryType)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmFMProAdjustment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Adjustment"
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtInvUnitValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTransNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInventoryType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizInvDetail1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizAccount As AEPickerLabelAccount
    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents cboInventoryType As GARDENIA.AEDropDownString
    Friend WithEvents bizInvDetail1 As AEPickerLookupAgristability
End Class
