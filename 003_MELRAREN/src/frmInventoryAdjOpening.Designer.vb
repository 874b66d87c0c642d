<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryAdjOpening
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
    Friend WithEvents lblInventoryType As System.Windows.Forms.Label
    Friend WithEvents lblNewBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents lblInvQty As System.Windows.Forms.Label
    Friend WithEvents lblInvDetail As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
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
        Me.components = New System.ComponentModel.Container()
        Me.lblInvQty = New System.Windows.Forms.Label()
        Me.lblInvUnitValue = New System.Windows.Forms.Label()
        Me.ctxtInvQty = New C1.Win.C1Input.C1NumericEdit()
        Me.ctxtInvUnitValue = New C1.Win.C1Input.C1NumericEdit()
        Me.lblNewBalance = New System.Windows.Forms.Label()
        Me.lblNewBalanceLabel = New System.Windows.Forms.Label()
        Me.lblInvDetail = New System.Windows.Forms.Label()
        Me.lblInventoryType = New System.Windows.Forms.Label()
        Me.cboInventoryType = New GARDENIA.AEDropDownString()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.txtTransactionDate = New GARDENIA.AEDateEdit()
        Me.bizAgristabilityCommodityID = New MELRAREN.AEPickerLookupAgristability()
        Me.cboDescription = New GARDENIA.AEMemorized()
        Me.cboReference = New GARDENIA.AEMemorizedIncrement()
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtInvUnitValue, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblInvQty.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInvQty.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvQty.Location = New System.Drawing.Point(4, 124)
        Me.lblInvQty.Name = "lblInvQty"
        Me.lblInvQty.Size = New System.Drawing.Size(199, 20)
        Me.lblInvQty.TabIndex = 108
        Me.lblInvQty.Text = "Quantity:"
        Me.lblInvQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvUnitValue
        '
        Me.lblInvUnitValue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInvUnitValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvUnitValue.Location = New System.Drawing.Point(4, 150)
        Me.lblInvUnitValue.Name = "lblInvUnitValue"
        Me.lblInvUnitValue.Size = New System.Drawing.Size(199, 20)
        Me.lblInvUnitValue.TabIndex = 110
        Me.lblInvUnitValue.Text = "Unit Value:"
        Me.lblInvUnitValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtInvQty
        '
        Me.ctxtInvQty.Location = New System.Drawing.Point(141, 124)
        Me.ctxtInvQty.Name = "ctxtInvQty"
        Me.ctxtInvQty.Size = New System.Drawing.Size(104, 21)
        Me.ctxtInvQty.TabIndex = 7
        Me.ctxtInvQty.Tag = Nothing
        '
        'ctxtInvUnitValue
        '
        Me.ctxtInvUnitValue.Location = New System.Drawing.Point(141, 150)
        Me.ctxtInvUnitValue.Name = "ctxtInvUnitValue"
        Me.ctxtInvUnitValue.Size = New System.Drawing.Size(104, 21)
        Me.ctxtInvUnitValue.TabIndex = 8
        Me.ctxtInvUnitValue.Tag = Nothing
        '
        'lblNewBalance
        '
        Me.lblNewBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewBalance.Location = New System.Drawing.Point(141, 176)
        Me.lblNewBalance.Name = "lblNewBalance"
        Me.lblNewBalance.Size = New System.Drawing.Size(104, 20)
        Me.lblNewBalance.TabIndex = 89
        Me.lblNewBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNewBalanceLabel
        '
        Me.lblNewBalanceLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblNewBalanceLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewBalanceLabel.Location = New System.Drawing.Point(4, 176)
        Me.lblNewBalanceLabel.Name = "lblNewBalanceLabel"
        Me.lblNewBalanceLabel.Size = New System.Drawing.Size(199, 20)
        Me.lblNewBalanceLabel.TabIndex = 5
        Me.lblNewBalanceLabel.Text = "Total:"
        Me.lblNewBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvDetail
        '
        Me.lblInvDetail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInvDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvDetail.Location = New System.Drawing.Point(4, 98)
        Me.lblInvDetail.Name = "lblInvDetail"
        Me.lblInvDetail.Size = New System.Drawing.Size(199, 20)
        Me.lblInvDetail.TabIndex = 110
        Me.lblInvDetail.Text = "Grade:"
        Me.lblInvDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInventoryType
        '
        Me.lblInventoryType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblInventoryType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInventoryType.Location = New System.Drawing.Point(4, 72)
        Me.lblInventoryType.Name = "lblInventoryType"
        Me.lblInventoryType.Size = New System.Drawing.Size(199, 20)
        Me.lblInventoryType.TabIndex = 108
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
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(110, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "!!Reference:!!"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(262, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(294, 20)
        Me.Label5.TabIndex = 139
        Me.Label5.Text = "Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'stpTips
        '
        Me.stpTips.AutomaticDelay = 1000
        Me.stpTips.AutoPopDelay = 5000
        Me.stpTips.BackColor = System.Drawing.Color.Transparent
        Me.stpTips.BackgroundImage = Global.MELRAREN.My.Resources.Resources.imgToolTipBackground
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
        'frmInventoryAdjOpening
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(618, 299)
        Me.Controls.Add(Me.cboReference)
        Me.Controls.Add(Me.cboDescription)
        Me.Controls.Add(Me.bizAgristabilityCommodityID)
        Me.Controls.Add(Me.txtTransactionDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ctxtInvUnitValue)
        Me.Controls.Add(Me.lblNewBalance)
        Me.Controls.Add(Me.ctxtInvQty)
        Me.Controls.Add(Me.cboInventoryType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblInvUnitValue)
        Me.Controls.Add(Me.lblNewBalanceLabel)
        Me.Controls.Add(Me.lblInvQty)
        Me.Controls.Add(Me.lblInvDetail)
        Me.Controls.Add(Me.lblInventoryType)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmInventoryAdjOpening"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Adjustment"
        CType(Me.ctxtInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtInvUnitValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInventoryType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAgristabilityCommodityID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents bizAgristabilityCommodityID As AEPickerLookupAgristability
    Friend WithEvents cboDescription As GARDENIA.AEMemorized
    Friend WithEvents cboReference As GARDENIA.AEMemorizedIncrement
End Class
