<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXOpeningBalance
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblOld = New System.Windows.Forms.Label()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.lblQuantity = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.lblOldQty = New System.Windows.Forms.Label()
        Me.lblOldBal = New System.Windows.Forms.Label()
        Me.lblOffsetAccount = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.btnRecap = New GARDENIA.AEButton()
        Me.ctxtNewQty = New agxTextBoxNumeric()
        Me.ctxtNewBal = New agxTextBoxNumeric()
        Me.bizOffsetAccountID = New AEPickerLabelAccount()
        CType(Me.ctxtNewQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNewBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizOffsetAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(9, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(333, 2)
        Me.Label11.TabIndex = 123
        Me.Label11.Text = "Label11"
        '
        'lblOld
        '
        Me.lblOld.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOld.Location = New System.Drawing.Point(165, 116)
        Me.lblOld.Name = "lblOld"
        Me.lblOld.Size = New System.Drawing.Size(56, 16)
        Me.lblOld.TabIndex = 114
        Me.lblOld.Text = "Old"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(192, 271)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 111
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(273, 271)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 112
        Me.btnCancel.Text = "&Cancel"
        '
        'lblNew
        '
        Me.lblNew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNew.Location = New System.Drawing.Point(269, 116)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(56, 16)
        Me.lblNew.TabIndex = 119
        Me.lblNew.Text = "New"
        '
        'lblQuantity
        '
        Me.lblQuantity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantity.Location = New System.Drawing.Point(21, 140)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(112, 16)
        Me.lblQuantity.TabIndex = 118
        Me.lblQuantity.Text = "Quantity:"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(21, 172)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(112, 16)
        Me.lblBalance.TabIndex = 120
        Me.lblBalance.Text = "Balance:"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOldQty
        '
        Me.lblOldQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldQty.Location = New System.Drawing.Point(157, 140)
        Me.lblOldQty.Name = "lblOldQty"
        Me.lblOldQty.Size = New System.Drawing.Size(92, 21)
        Me.lblOldQty.TabIndex = 115
        Me.lblOldQty.Text = "0.00"
        Me.lblOldQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOldBal
        '
        Me.lblOldBal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldBal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldBal.Location = New System.Drawing.Point(157, 172)
        Me.lblOldBal.Name = "lblOldBal"
        Me.lblOldBal.Size = New System.Drawing.Size(92, 21)
        Me.lblOldBal.TabIndex = 122
        Me.lblOldBal.Text = "0.00"
        Me.lblOldBal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOffsetAccount
        '
        Me.lblOffsetAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffsetAccount.Location = New System.Drawing.Point(21, 212)
        Me.lblOffsetAccount.Name = "lblOffsetAccount"
        Me.lblOffsetAccount.Size = New System.Drawing.Size(112, 32)
        Me.lblOffsetAccount.TabIndex = 121
        Me.lblOffsetAccount.Text = "Offsetting account:"
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(12, 32)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(330, 60)
        Me.lblDescription.TabIndex = 117
        Me.lblDescription.Text = "Enter the new opening balance and/or quantity.  Then select the account that the " & _
    "change in the opening balance should be offset against."
        '
        'lblAccount
        '
        Me.lblAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccount.Location = New System.Drawing.Point(12, 12)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(344, 24)
        Me.lblAccount.TabIndex = 116
        Me.lblAccount.Text = "1100-00 Credit Union Chequing"
        '
        'btnRecap
        '
        Me.btnRecap.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecap.Appearance.Options.UseForeColor = True
        Me.btnRecap.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecap.Location = New System.Drawing.Point(7, 271)
        Me.btnRecap.Name = "btnRecap"
        Me.btnRecap.Size = New System.Drawing.Size(75, 23)
        Me.btnRecap.TabIndex = 110
        Me.btnRecap.Text = "&Recap"
        '
        'ctxtNewQty
        '
        Me.ctxtNewQty.agxText = "ctxtNewQty"
        Me.ctxtNewQty.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNewQty.AutoSize = False
        Me.ctxtNewQty.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNewQty.Location = New System.Drawing.Point(253, 140)
        Me.ctxtNewQty.Name = "ctxtNewQty"
        Me.ctxtNewQty.Size = New System.Drawing.Size(92, 20)
        Me.ctxtNewQty.TabIndex = 107
        Me.ctxtNewQty.Tag = Nothing
        Me.ctxtNewQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNewQty.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNewQty.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'ctxtNewBal
        '
        Me.ctxtNewBal.agxText = "ctxtNewBal"
        Me.ctxtNewBal.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNewBal.AutoSize = False
        Me.ctxtNewBal.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNewBal.Location = New System.Drawing.Point(253, 172)
        Me.ctxtNewBal.Name = "ctxtNewBal"
        Me.ctxtNewBal.Size = New System.Drawing.Size(92, 20)
        Me.ctxtNewBal.TabIndex = 108
        Me.ctxtNewBal.Tag = Nothing
        Me.ctxtNewBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNewBal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNewBal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'bizOffsetAccountID
        '
        Me.bizOffsetAccountID.AEValue = ""
        Me.bizOffsetAccountID.Location = New System.Drawing.Point(157, 209)
        Me.bizOffsetAccountID.Name = "bizOffsetAccountID"
        Me.bizOffsetAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizOffsetAccountID.Size = New System.Drawing.Size(188, 20)
        Me.bizOffsetAccountID.TabIndex = 109
        '
        'frmGXOpeningBalance
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(355, 301)
        Me.Controls.Add(Me.bizOffsetAccountID)
        Me.Controls.Add(Me.ctxtNewQty)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblOld)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.lblOldQty)
        Me.Controls.Add(Me.lblOldBal)
        Me.Controls.Add(Me.lblOffsetAccount)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.ctxtNewBal)
        Me.Controls.Add(Me.btnRecap)
        Me.Name = "frmGXOpeningBalance"
        Me.Text = "Opening Balance"
        CType(Me.ctxtNewQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNewBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizOffsetAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctxtNewQty As agxTextBoxNumeric
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblOld As System.Windows.Forms.Label
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents lblOldQty As System.Windows.Forms.Label
    Friend WithEvents lblOldBal As System.Windows.Forms.Label
    Friend WithEvents lblOffsetAccount As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents ctxtNewBal As agxTextBoxNumeric
    Friend WithEvents btnRecap As GARDENIA.AEButton
    Friend WithEvents bizOffsetAccountID As AEPickerLabelAccount
End Class
