<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryAdjQuantity
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboInventoryType As GARDENIA.AEDropDownString
    Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents lblInventoryType As System.Windows.Forms.Label
    Friend WithEvents lblInvQty As System.Windows.Forms.Label
    Friend WithEvents lblInvDetail As System.Windows.Forms.Label
    Friend WithEvents lblNewQty As System.Windows.Forms.Label
    Friend WithEvents lblNewBalance As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNewVal As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctxtInvQty As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblOldQty As System.Windows.Forms.Label
    Friend WithEvents lblOldVal As System.Windows.Forms.Label
    Friend WithEvents lblOldBalance As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblInvQty = New System.Windows.Forms.Label()
        Me.lblNewBalance = New System.Windows.Forms.Label()
        Me.lblOldBalance = New System.Windows.Forms.Label()
        Me.lblOldVal = New System.Windows.Forms.Label()
        Me.lblNewQty = New System.Windows.Forms.Label()
        Me.lblOldQty = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ctxtInvQty = New C1.Win.C1Input.C1NumericEdit()
        Me.lblInvDetail = New System.Windows.Forms.Label()
        Me.lblInventoryType = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNewVal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cboInventoryType = New GARDENIA.AEDropDownString()
        Me.txtTransactionDate = New GARDENIA.AEDateEdit()
        Me.bizAgristabilityCommodityID = New MELRAREN.AEPickerLookupAgristability()
        Me.cboDescription = New GARDENIA.AEMemorized()
        Me.cboReference = New GARDENIA.AEMemorizedIncrement()
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInventoryType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAgristabilityCommodityID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInvQty
        '
        Me.lblInvQty.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvQty.Location = New System.Drawing.Point(4, 123)
        Me.lblInvQty.Name = "lblInvQty"
        Me.lblInvQty.Size = New System.Drawing.Size(199, 20)
        Me.lblInvQty.TabIndex = 108
        Me.lblInvQty.Text = "Quantity:"
        Me.lblInvQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNewBalance
        '
        Me.lblNewBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewBalance.Location = New System.Drawing.Point(508, 271)
        Me.lblNewBalance.Name = "lblNewBalance"
        Me.lblNewBalance.Size = New System.Drawing.Size(104, 21)
        Me.lblNewBalance.TabIndex = 89
        Me.lblNewBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOldBalance
        '
        Me.lblOldBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOldBalance.Location = New System.Drawing.Point(400, 271)
        Me.lblOldBalance.Name = "lblOldBalance"
        Me.lblOldBalance.Size = New System.Drawing.Size(104, 21)
        Me.lblOldBalance.TabIndex = 88
        Me.lblOldBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOldVal
        '
        Me.lblOldVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldVal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOldVal.Location = New System.Drawing.Point(400, 245)
        Me.lblOldVal.Name = "lblOldVal"
        Me.lblOldVal.Size = New System.Drawing.Size(104, 21)
        Me.lblOldVal.TabIndex = 86
        Me.lblOldVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNewQty
        '
        Me.lblNewQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewQty.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewQty.Location = New System.Drawing.Point(508, 219)
        Me.lblNewQty.Name = "lblNewQty"
        Me.lblNewQty.Size = New System.Drawing.Size(104, 21)
        Me.lblNewQty.TabIndex = 84
        Me.lblNewQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOldQty
        '
        Me.lblOldQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldQty.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOldQty.Location = New System.Drawing.Point(400, 219)
        Me.lblOldQty.Name = "lblOldQty"
        Me.lblOldQty.Size = New System.Drawing.Size(104, 21)
        Me.lblOldQty.TabIndex = 83
        Me.lblOldQty.Text = "10,000,000.00"
        Me.lblOldQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(290, 271)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Total:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(290, 245)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Unit Value:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(290, 219)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Quantity:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(512, 203)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "New"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(404, 203)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Old"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctxtInvQty
        '
        Me.ctxtInvQty.Location = New System.Drawing.Point(141, 123)
        Me.ctxtInvQty.Name = "ctxtInvQty"
        Me.ctxtInvQty.Size = New System.Drawing.Size(104, 21)
        Me.ctxtInvQty.TabIndex = 7
        Me.ctxtInvQty.Tag = Nothing
        '
        'lblInvDetail
        '
        Me.lblInvDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvDetail.Location = New System.Drawing.Point(4, 98)
        Me.lblInvDetail.Name = "lblInvDetail"
        Me.lblInvDetail.Size = New System.Drawing.Size(199, 20)
        Me.lblInvDetail.TabIndex = 120
        Me.lblInvDetail.Text = "Grade:"
        Me.lblInvDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInventoryType
        '
        Me.lblInventoryType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInventoryType.Location = New System.Drawing.Point(4, 72)
        Me.lblInventoryType.Name = "lblInventoryType"
        Me.lblInventoryType.Size = New System.Drawing.Size(199, 20)
        Me.lblInventoryType.TabIndex = 118
        Me.lblInventoryType.Text = "Transaction type:"
        Me.lblInventoryType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(290, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Totals"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNewVal
        '
        Me.lblNewVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewVal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewVal.Location = New System.Drawing.Point(508, 245)
        Me.lblNewVal.Name = "lblNewVal"
        Me.lblNewVal.Size = New System.Drawing.Size(104, 21)
        Me.lblNewVal.TabIndex = 86
        Me.lblNewVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(110, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "!!Reference:!!"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(262, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(294, 20)
        Me.Label5.TabIndex = 147
        Me.Label5.Text = "Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'stpTips
        '
        Me.stpTips.AutomaticDelay = 1000
        Me.stpTips.AutoPopDelay = 5000
        Me.stpTips.BackColor = System.Drawing.Color.Transparent
        Me.stpTips.BackgroundImage = My.Resources.Resources.imgToolTipBackground
        Me.stpTips.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.stpTips.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.stpTips.IsBalloon = True
        Me.stpTips.MaximumWidth = 500
        '
        'cboInventoryType
        '
        Me.cboInventoryType.Location = New System.Drawing.Point(141, 72)
        Me.cboInventoryType.Name = "cboInventoryType"
        Me.cboInventoryType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInventoryType.Size = New System.Drawing.Size(160, 20)
        Me.cboInventoryType.TabIndex = 4
        '
        'txtTransactionDate
        '
        Me.txtTransactionDate.AEHelpMessage = Nothing
        Me.txtTransactionDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtTransactionDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtTransactionDate.Location = New System.Drawing.Point(7, 28)
        Me.txtTransactionDate.Name = "txtTransactionDate"
        Me.txtTransactionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Size = New System.Drawing.Size(100, 20)
        Me.txtTransactionDate.TabIndex = 0
        '
        'bizAgristabilityCommodityID
        '
        Me.bizAgristabilityCommodityID.AEValue = ""
        Me.bizAgristabilityCommodityID.Location = New System.Drawing.Point(141, 98)
        Me.bizAgristabilityCommodityID.Name = "bizAgristabilityCommodityID"
        Me.bizAgristabilityCommodityID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizAgristabilityCommodityID.Size = New System.Drawing.Size(471, 20)
        Me.bizAgristabilityCommodityID.TabIndex = 5
        '
        'cboDescription
        '
        Me.cboDescription.AEValue = Nothing
        Me.cboDescription.Location = New System.Drawing.Point(265, 28)
        Me.cboDescription.Name = "cboDescription"
        Me.cboDescription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDescription.Size = New System.Drawing.Size(347, 20)
        Me.cboDescription.TabIndex = 2
        '
        'cboReference
        '
        Me.cboReference.AEValue = Nothing
        Me.cboReference.Location = New System.Drawing.Point(113, 28)
        Me.cboReference.Name = "cboReference"
        Me.cboReference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReference.Size = New System.Drawing.Size(146, 20)
        Me.cboReference.TabIndex = 1
        '
        'frmInventoryAdjQuantity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(618, 299)
        Me.Controls.Add(Me.cboReference)
        Me.Controls.Add(Me.cboDescription)
        Me.Controls.Add(Me.bizAgristabilityCommodityID)
        Me.Controls.Add(Me.txtTransactionDate)
        Me.Controls.Add(Me.cboInventoryType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblOldVal)
        Me.Controls.Add(Me.lblOldQty)
        Me.Controls.Add(Me.lblNewQty)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblNewBalance)
        Me.Controls.Add(Me.lblOldBalance)
        Me.Controls.Add(Me.lblNewVal)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ctxtInvQty)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblInventoryType)
        Me.Controls.Add(Me.lblInvDetail)
        Me.Controls.Add(Me.lblInvQty)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmInventoryAdjQuantity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Adjustment"
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInventoryType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAgristabilityCommodityID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents bizAgristabilityCommodityID As MELRAREN.AEPickerLookupAgristability
    Friend WithEvents cboDescription As GARDENIA.AEMemorized
    Friend WithEvents cboReference As GARDENIA.AEMemorizedIncrement
End Class
