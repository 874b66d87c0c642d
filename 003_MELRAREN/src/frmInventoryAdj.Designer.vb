<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryAdj
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnEditDetails As GARDENIA.AEButton
    Friend WithEvents btnEditNotes As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnRecord As GARDENIA.AEButton
    Friend WithEvents btnRecap As GARDENIA.AEButton
    Friend WithEvents mtabpTransfer As System.Windows.Forms.TabPage
    Friend WithEvents mtabpValue As System.Windows.Forms.TabPage
    Friend WithEvents mtabpQuantity As System.Windows.Forms.TabPage
    Friend WithEvents mtabpOpening As System.Windows.Forms.TabPage
    Friend WithEvents txtAuditNumber As System.Windows.Forms.TextBox
    Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tabMain As System.Windows.Forms.TabControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnClose = New GARDENIA.AEButton()
        Me.txtAuditNumber = New System.Windows.Forms.TextBox()
        Me.btnEdit = New GARDENIA.AEButtonWithIcon()
        Me.btnEditDetails = New GARDENIA.AEButton()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.btnEditNotes = New GARDENIA.AEButtonWithIcon()
        Me.btnRecord = New GARDENIA.AEButton()
        Me.btnRecap = New GARDENIA.AEButton()
        Me.bizAccount = New AEPickerLabelAccount()
        CType(Me.bizAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Location = New System.Drawing.Point(6, 49)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(636, 338)
        Me.tabMain.TabIndex = 1
        Me.tabMain.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(6, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 123
        Me.Label11.Text = "Account:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(566, 398)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 202
        Me.btnClose.Text = "&Close"
        '
        'txtAuditNumber
        '
        Me.txtAuditNumber.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAuditNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAuditNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuditNumber.Location = New System.Drawing.Point(584, 2)
        Me.txtAuditNumber.Name = "txtAuditNumber"
        Me.txtAuditNumber.ReadOnly = True
        Me.txtAuditNumber.Size = New System.Drawing.Size(52, 16)
        Me.txtAuditNumber.TabIndex = 5008
        Me.txtAuditNumber.Text = "#34"
        Me.txtAuditNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.Image = My.Resources.Resources.imgEditReverseTransactions
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(37, 393)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(28, 28)
        Me.btnEdit.TabIndex = 5009
        Me.btnEdit.TabStop = False
        '
        'btnEditDetails
        '
        Me.btnEditDetails.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEditDetails.Appearance.Options.UseForeColor = True
        Me.btnEditDetails.Enabled = False
        Me.btnEditDetails.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditDetails.Location = New System.Drawing.Point(68, 398)
        Me.btnEditDetails.Name = "btnEditDetails"
        Me.btnEditDetails.Size = New System.Drawing.Size(156, 23)
        Me.btnEditDetails.TabIndex = 200
        Me.btnEditDetails.TabStop = False
        Me.btnEditDetails.Text = "Edit Inventory &Details..."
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
        'btnEditNotes
        '
        Me.btnEditNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEditNotes.Appearance.Options.UseForeColor = True
        Me.btnEditNotes.Image = My.Resources.Resources.imgNotes
        Me.btnEditNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditNotes.Location = New System.Drawing.Point(6, 393)
        Me.btnEditNotes.Name = "btnEditNotes"
        Me.btnEditNotes.Size = New System.Drawing.Size(28, 28)
        Me.btnEditNotes.TabIndex = 5021
        Me.btnEditNotes.TabStop = False
        '
        'btnRecord
        '
        Me.btnRecord.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecord.Appearance.Options.UseForeColor = True
        Me.btnRecord.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecord.Location = New System.Drawing.Point(488, 398)
        Me.btnRecord.Name = "btnRecord"
        Me.btnRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnRecord.TabIndex = 5023
        Me.btnRecord.Text = "&Record"
        '
        'btnRecap
        '
        Me.btnRecap.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecap.Appearance.Options.UseForeColor = True
        Me.btnRecap.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecap.Location = New System.Drawing.Point(410, 398)
        Me.btnRecap.Name = "btnRecap"
        Me.btnRecap.Size = New System.Drawing.Size(75, 23)
        Me.btnRecap.TabIndex = 5022
        Me.btnRecap.TabStop = False
        Me.btnRecap.Text = "Rec&ap"
        '
        'bizAccount
        '
        Me.bizAccount.AEValue = ""
        Me.bizAccount.Location = New System.Drawing.Point(62, 15)
        Me.bizAccount.Name = "bizAccount"
        Me.bizAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizAccount.Size = New System.Drawing.Size(489, 20)
        Me.bizAccount.TabIndex = 5024
        '
        'frmInventoryAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(648, 427)
        Me.Controls.Add(Me.bizAccount)
        Me.Controls.Add(Me.btnRecord)
        Me.Controls.Add(Me.btnRecap)
        Me.Controls.Add(Me.btnEditNotes)
        Me.Controls.Add(Me.btnEditDetails)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.txtAuditNumber)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tabMain)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(651, 443)
        Me.Name = "frmInventoryAdj"
        Me.Text = "Inventory Adjustment"
        CType(Me.bizAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bizAccount As AEPickerLabelAccount
    Friend WithEvents mfrmInventoryOpeningNew As MELRAREN.frmInventoryAdjOpening
    Friend WithEvents mfrmInventoryQuantityNew As MELRAREN.frmInventoryAdjQuantity
    Friend WithEvents mfrmInventoryValueNew As MELRAREN.frmInventoryAdjValue
    Friend WithEvents mfrmInventoryTransferNew As MELRAREN.frmInventoryAdjTransfer
End Class
