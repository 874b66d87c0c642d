<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFMProAmount
    Inherits frmBase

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

    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents optAnalyst As System.Windows.Forms.RadioButton
    Friend WithEvents optFMPro As System.Windows.Forms.RadioButton
    Friend WithEvents cboAnalystUnit As GARDENIA.AEDropDownString
    Friend WithEvents lblAnalystAmount As System.Windows.Forms.Label
    Friend WithEvents lblAnalystAccount As System.Windows.Forms.Label
    Friend WithEvents lblFMProCrop As System.Windows.Forms.Label
    Friend WithEvents lblFMProAmount As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFMProAmount = New System.Windows.Forms.Label()
        Me.lblFMProCrop = New System.Windows.Forms.Label()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.lblAnalystAccount = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblAnalystAmount = New System.Windows.Forms.Label()
        Me.cboAnalystUnit = New GARDENIA.AEDropDownString()
        Me.optFMPro = New System.Windows.Forms.RadioButton()
        Me.optAnalyst = New System.Windows.Forms.RadioButton()
        CType(Me.cboAnalystUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFMProAmount
        '
        Me.lblFMProAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblFMProAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFMProAmount.Location = New System.Drawing.Point(144, 102)
        Me.lblFMProAmount.Name = "lblFMProAmount"
        Me.lblFMProAmount.Size = New System.Drawing.Size(144, 21)
        Me.lblFMProAmount.TabIndex = 153
        Me.lblFMProAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFMProAmount.UseMnemonic = False
        '
        'lblFMProCrop
        '
        Me.lblFMProCrop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFMProCrop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFMProCrop.Location = New System.Drawing.Point(144, 78)
        Me.lblFMProCrop.Name = "lblFMProCrop"
        Me.lblFMProCrop.Size = New System.Drawing.Size(326, 21)
        Me.lblFMProCrop.TabIndex = 152
        Me.lblFMProCrop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFMProCrop.UseMnemonic = False
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(396, 254)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 51
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(316, 254)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 50
        Me.btnOk.Text = "&OK"
        '
        'lblAnalystAccount
        '
        Me.lblAnalystAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnalystAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalystAccount.Location = New System.Drawing.Point(144, 164)
        Me.lblAnalystAccount.Name = "lblAnalystAccount"
        Me.lblAnalystAccount.Size = New System.Drawing.Size(326, 21)
        Me.lblAnalystAccount.TabIndex = 177
        Me.lblAnalystAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAnalystAccount.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(465, 44)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "If the amount being imported from Field Manager PRO is in a different unit than y" &
    "our AgExpert Analyst account, you can select a unit for conversion below."
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(28, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 21)
        Me.Label6.TabIndex = 186
        Me.Label6.Text = "Crop:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.UseMnemonic = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(28, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 21)
        Me.Label8.TabIndex = 188
        Me.Label8.Text = "Amount:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(27, 189)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 21)
        Me.Label1.TabIndex = 191
        Me.Label1.Text = "Convert To:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.UseMnemonic = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(28, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 21)
        Me.Label9.TabIndex = 189
        Me.Label9.Text = "Account:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.UseMnemonic = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(27, 213)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 21)
        Me.Label10.TabIndex = 193
        Me.Label10.Text = "New Amount:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.UseMnemonic = False
        '
        'lblAnalystAmount
        '
        Me.lblAnalystAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAnalystAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalystAmount.Location = New System.Drawing.Point(143, 213)
        Me.lblAnalystAmount.Name = "lblAnalystAmount"
        Me.lblAnalystAmount.Size = New System.Drawing.Size(144, 21)
        Me.lblAnalystAmount.TabIndex = 192
        Me.lblAnalystAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAnalystAmount.UseMnemonic = False
        '
        'cboAnalystUnit
        '
        Me.cboAnalystUnit.Location = New System.Drawing.Point(143, 189)
        Me.cboAnalystUnit.Name = "cboAnalystUnit"
        Me.cboAnalystUnit.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAnalystUnit.Properties.Appearance.Options.UseFont = True
        Me.cboAnalystUnit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAnalystUnit.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboAnalystUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAnalystUnit.Size = New System.Drawing.Size(148, 20)
        Me.cboAnalystUnit.TabIndex = 1
        '
        'optFMPro
        '
        Me.optFMPro.Checked = True
        Me.optFMPro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optFMPro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFMPro.Location = New System.Drawing.Point(8, 52)
        Me.optFMPro.Name = "optFMPro"
        Me.optFMPro.Size = New System.Drawing.Size(398, 24)
        Me.optFMPro.TabIndex = 194
        Me.optFMPro.TabStop = True
        Me.optFMPro.Text = " Use Field Manager PRO amount"
        '
        'optAnalyst
        '
        Me.optAnalyst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAnalyst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAnalyst.Location = New System.Drawing.Point(8, 136)
        Me.optAnalyst.Name = "optAnalyst"
        Me.optAnalyst.Size = New System.Drawing.Size(394, 24)
        Me.optAnalyst.TabIndex = 195
        Me.optAnalyst.Text = " Use converted amount"
        '
        'frmFMProAmount
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(478, 284)
        Me.Controls.Add(Me.cboAnalystUnit)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblAnalystAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblFMProAmount)
        Me.Controls.Add(Me.lblFMProCrop)
        Me.Controls.Add(Me.lblAnalystAccount)
        Me.Controls.Add(Me.optAnalyst)
        Me.Controls.Add(Me.optFMPro)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmFMProAmount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Amount"
        CType(Me.cboAnalystUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
