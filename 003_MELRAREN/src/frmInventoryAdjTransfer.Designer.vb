<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryAdjTransfer
    Inherits frmBase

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
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents lblInventoryType As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblOldQty As System.Windows.Forms.Label
    Friend WithEvents lblOldBalance As System.Windows.Forms.Label
    Friend WithEvents lblInvDetail2 As System.Windows.Forms.Label
    Friend WithEvents lblInvDetail1 As System.Windows.Forms.Label
    Friend WithEvents ctxtInvQty As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblInvDetail1 = New System.Windows.Forms.Label()
        Me.lblQuantity = New System.Windows.Forms.Label()
        Me.lblInvDetail2 = New System.Windows.Forms.Label()
        Me.ctxtInvQty = New C1.Win.C1Input.C1NumericEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblOldBalance = New System.Windows.Forms.Label()
        Me.lblOldQty = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblInventoryType = New System.Windows.Forms.Label()
        Me.cboInventoryType = New GARDENIA.AEDropDownString()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.txtTransactionDate = New GARDENIA.AEDateEdit()
        Me.bizAgristabilityCommodityID1 = New MELRAREN.AEPickerLookupAgristability()
        Me.bizAgristabilityCommodityID2 = New MELRAREN.AEPickerLookupAgristability()
        Me.cboDescription = New GARDENIA.AEMemorized()
        Me.cboReference = New GARDENIA.AEMemorizedIncrement()
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInventoryType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAgristabilityCommodityID1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAgristabilityCommodityID2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInvDetail1
        '
        Me.lblInvDetail1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvDetail1.Location = New System.Drawing.Point(4, 124)
        Me.lblInvDetail1.Name = "lblInvDetail1"
        Me.lblInvDetail1.Size = New System.Drawing.Size(198, 20)
        Me.lblInvDetail1.TabIndex = 138
        Me.lblInvDetail1.Text = "Grade from:"
        Me.lblInvDetail1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQuantity
        '
        Me.lblQuantity.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblQuantity.Location = New System.Drawing.Point(4, 98)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(198, 20)
        Me.lblQuantity.TabIndex = 133
        Me.lblQuantity.Text = "Quantity:"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvDetail2
        '
        Me.lblInvDetail2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvDetail2.Location = New System.Drawing.Point(4, 150)
        Me.lblInvDetail2.Name = "lblInvDetail2"
        Me.lblInvDetail2.Size = New System.Drawing.Size(198, 20)
        Me.lblInvDetail2.TabIndex = 138
        Me.lblInvDetail2.Text = "Grade to:"
        Me.lblInvDetail2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtInvQty
        '
        Me.ctxtInvQty.Location = New System.Drawing.Point(141, 98)
        Me.ctxtInvQty.Name = "ctxtInvQty"
        Me.ctxtInvQty.Size = New System.Drawing.Size(104, 21)
        Me.ctxtInvQty.TabIndex = 5
        Me.ctxtInvQty.Tag = Nothing
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(110, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "!!Reference:!!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(262, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(294, 20)
        Me.Label5.TabIndex = 153
        Me.Label5.Text = "Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblOldBalance
        '
        Me.lblOldBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOldBalance.Location = New System.Drawing.Point(508, 245)
        Me.lblOldBalance.Name = "lblOldBalance"
        Me.lblOldBalance.Size = New System.Drawing.Size(104, 21)
        Me.lblOldBalance.TabIndex = 161
        Me.lblOldBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOldQty
        '
        Me.lblOldQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldQty.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOldQty.Location = New System.Drawing.Point(508, 219)
        Me.lblOldQty.Name = "lblOldQty"
        Me.lblOldQty.Size = New System.Drawing.Size(104, 21)
        Me.lblOldQty.TabIndex = 159
        Me.lblOldQty.Text = "10,000,000.00"
        Me.lblOldQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(398, 245)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 158
        Me.Label17.Text = "Total:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(398, 219)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 156
        Me.Label14.Text = "Quantity:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(512, 203)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 12)
        Me.Label10.TabIndex = 154
        Me.Label10.Text = "Old"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(398, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 12)
        Me.Label2.TabIndex = 155
        Me.Label2.Text = "Totals"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInventoryType
        '
        Me.lblInventoryType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInventoryType.Location = New System.Drawing.Point(4, 72)
        Me.lblInventoryType.Name = "lblInventoryType"
        Me.lblInventoryType.Size = New System.Drawing.Size(198, 20)
        Me.lblInventoryType.TabIndex = 163
        Me.lblInventoryType.Text = "Transaction type:"
        Me.lblInventoryType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboInventoryType
        '
        Me.cboInventoryType.Location = New System.Drawing.Point(141, 72)
        Me.cboInventoryType.Name = "cboInventoryType"
        Me.cboInventoryType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInventoryType.Size = New System.Drawing.Size(160, 20)
        Me.cboInventoryType.TabIndex = 4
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
        'bizAgristabilityCommodityID1
        '
        Me.bizAgristabilityCommodityID1.AEValue = ""
        Me.bizAgristabilityCommodityID1.Location = New System.Drawing.Point(141, 125)
        Me.bizAgristabilityCommodityID1.Name = "bizAgristabilityCommodityID1"
        Me.bizAgristabilityCommodityID1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizAgristabilityCommodityID1.Size = New System.Drawing.Size(471, 20)
        Me.bizAgristabilityCommodityID1.TabIndex = 6
        '
        'bizAgristabilityCommodityID2
        '
        Me.bizAgristabilityCommodityID2.AEValue = ""
        Me.bizAgristabilityCommodityID2.Location = New System.Drawing.Point(141, 151)
        Me.bizAgristabilityCommodityID2.Name = "bizAgristabilityCommodityID2"
        Me.bizAgristabilityCommodityID2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizAgristabilityCommodityID2.Size = New System.Drawing.Size(471, 20)
        Me.bizAgristabilityCommodityID2.TabIndex = 8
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
        'frmInventoryAdjTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(618, 299)
        Me.Controls.Add(Me.cboReference)
        Me.Controls.Add(Me.cboDescription)
        Me.Controls.Add(Me.bizAgristabilityCommodityID2)
        Me.Controls.Add(Me.bizAgristabilityCommodityID1)
        Me.Controls.Add(Me.txtTransactionDate)
        Me.Controls.Add(Me.cboInventoryType)
        Me.Controls.Add(Me.ctxtInvQty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblOldBalance)
        Me.Controls.Add(Me.lblOldQty)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInventoryType)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.lblInvDetail2)
        Me.Controls.Add(Me.lblInvDetail1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmInventoryAdjTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Adjustment"
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInventoryType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAgristabilityCommodityID1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAgristabilityCommodityID2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents bizAgristabilityCommodityID1 As AEPickerLookupAgristability
    Friend WithEvents bizAgristabilityCommodityID2 As AEPickerLookupAgristability
    Friend WithEvents cboDescription As GARDENIA.AEMemorized
    Friend WithEvents cboReference As GARDENIA.AEMemorizedIncrement
End Class
