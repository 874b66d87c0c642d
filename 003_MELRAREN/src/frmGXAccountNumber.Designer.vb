<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXAccountNumber
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents lblNewAccountNumberLabel As agxLabel
    Friend WithEvents cboNewAccountNumber As GARDENIA.AEDropDownInteger
    Friend WithEvents grpNewAccount As agxGroupBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label
    Friend WithEvents lblClassCode As System.Windows.Forms.Label
    Friend WithEvents lblTypeCode As System.Windows.Forms.Label
    Friend WithEvents lblAccountTypeLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccountNumberLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccountClassLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccountDescriptionLabel As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXAccountNumber))
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.flxMain = New agxFlexGrid()
        Me.grpNewAccount = New agxGroupBox()
        Me.lblAccountNumberLabel = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblAccountNumber = New System.Windows.Forms.Label()
        Me.lblAccountDescriptionLabel = New System.Windows.Forms.Label()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.cboNewAccountNumber = New GARDENIA.AEDropDownInteger()
        Me.lblAccountClassLabel = New System.Windows.Forms.Label()
        Me.lblNewAccountNumberLabel = New agxLabel()
        Me.lblClassCode = New System.Windows.Forms.Label()
        Me.lblAccountTypeLabel = New System.Windows.Forms.Label()
        Me.lblTypeCode = New System.Windows.Forms.Label()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNewAccount.SuspendLayout()
        CType(Me.cboNewAccountNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(718, 378)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "!!&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(637, 378)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "!!&OK"
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(10, 12)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(378, 388)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 0
        '
        'grpNewAccount
        '
        Me.grpNewAccount.agxText = "!!New Account"
        Me.grpNewAccount.Controls.Add(Me.lblAccountNumberLabel)
        Me.grpNewAccount.Controls.Add(Me.lblDescription)
        Me.grpNewAccount.Controls.Add(Me.lblAccountNumber)
        Me.grpNewAccount.Controls.Add(Me.lblAccountDescriptionLabel)
        Me.grpNewAccount.Controls.Add(Me.lblInstructions)
        Me.grpNewAccount.Controls.Add(Me.cboNewAccountNumber)
        Me.grpNewAccount.Controls.Add(Me.lblAccountClassLabel)
        Me.grpNewAccount.Controls.Add(Me.lblNewAccountNumberLabel)
        Me.grpNewAccount.Controls.Add(Me.lblClassCode)
        Me.grpNewAccount.Controls.Add(Me.lblAccountTypeLabel)
        Me.grpNewAccount.Controls.Add(Me.lblTypeCode)
        Me.grpNewAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpNewAccount.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpNewAccount.Location = New System.Drawing.Point(400, 9)
        Me.grpNewAccount.Name = "grpNewAccount"
        Me.grpNewAccount.Size = New System.Drawing.Size(392, 277)
        Me.grpNewAccount.TabIndex = 1
        Me.grpNewAccount.TabStop = False
        Me.grpNewAccount.Text = "!!New Account"
        '
        'lblAccountNumberLabel
        '
        Me.lblAccountNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountNumberLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountNumberLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountNumberLabel.Location = New System.Drawing.Point(16, 95)
        Me.lblAccountNumberLabel.Name = "lblAccountNumberLabel"
        Me.lblAccountNumberLabel.Size = New System.Drawing.Size(152, 18)
        Me.lblAccountNumberLabel.TabIndex = 151
        Me.lblAccountNumberLabel.Text = "!!Account number:"
        Me.lblAccountNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(176, 169)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(208, 49)
        Me.lblDescription.TabIndex = 157
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAccountNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountNumber.Location = New System.Drawing.Point(176, 95)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(152, 18)
        Me.lblAccountNumber.TabIndex = 146
        Me.lblAccountNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountDescriptionLabel
        '
        Me.lblAccountDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountDescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountDescriptionLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountDescriptionLabel.Location = New System.Drawing.Point(16, 167)
        Me.lblAccountDescriptionLabel.Name = "lblAccountDescriptionLabel"
        Me.lblAccountDescriptionLabel.Size = New System.Drawing.Size(152, 18)
        Me.lblAccountDescriptionLabel.TabIndex = 154
        Me.lblAccountDescriptionLabel.Text = "!!Account description:"
        Me.lblAccountDescriptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInstructions
        '
        Me.lblInstructions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstructions.Location = New System.Drawing.Point(12, 26)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(372, 65)
        Me.lblInstructions.TabIndex = 20
        Me.lblInstructions.Text = resources.GetString("lblInstructions.Text")
        '
        'cboNewAccountNumber
        '
        Me.cboNewAccountNumber.Location = New System.Drawing.Point(176, 232)
        Me.cboNewAccountNumber.Name = "cboNewAccountNumber"
        Me.cboNewAccountNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNewAccountNumber.Size = New System.Drawing.Size(108, 20)
        Me.cboNewAccountNumber.TabIndex = 0
        '
        'lblAccountClassLabel
        '
        Me.lblAccountClassLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountClassLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountClassLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountClassLabel.Location = New System.Drawing.Point(16, 119)
        Me.lblAccountClassLabel.Name = "lblAccountClassLabel"
        Me.lblAccountClassLabel.Size = New System.Drawing.Size(152, 18)
        Me.lblAccountClassLabel.TabIndex = 152
        Me.lblAccountClassLabel.Text = "!!Account class:"
        Me.lblAccountClassLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNewAccountNumberLabel
        '
        Me.lblNewAccountNumberLabel.agxText = "!!New account number:"
        Me.lblNewAccountNumberLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewAccountNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblNewAccountNumberLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblNewAccountNumberLabel.Location = New System.Drawing.Point(16, 231)
        Me.lblNewAccountNumberLabel.Name = "lblNewAccountNumberLabel"
        Me.lblNewAccountNumberLabel.Size = New System.Drawing.Size(152, 20)
        Me.lblNewAccountNumberLabel.TabIndex = 143
        Me.lblNewAccountNumberLabel.Text = "!!New account number:"
        Me.lblNewAccountNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClassCode
        '
        Me.lblClassCode.BackColor = System.Drawing.Color.Transparent
        Me.lblClassCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblClassCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblClassCode.Location = New System.Drawing.Point(176, 119)
        Me.lblClassCode.Name = "lblClassCode"
        Me.lblClassCode.Size = New System.Drawing.Size(153, 18)
        Me.lblClassCode.TabIndex = 155
        Me.lblClassCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountTypeLabel
        '
        Me.lblAccountTypeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountTypeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblAccountTypeLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountTypeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountTypeLabel.Location = New System.Drawing.Point(16, 143)
        Me.lblAccountTypeLabel.Name = "lblAccountTypeLabel"
        Me.lblAccountTypeLabel.Size = New System.Drawing.Size(152, 18)
        Me.lblAccountTypeLabel.TabIndex = 153
        Me.lblAccountTypeLabel.Text = "!!Account type:"
        Me.lblAccountTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTypeCode
        '
        Me.lblTypeCode.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTypeCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTypeCode.Location = New System.Drawing.Point(176, 143)
        Me.lblTypeCode.Name = "lblTypeCode"
        Me.lblTypeCode.Size = New System.Drawing.Size(153, 18)
        Me.lblTypeCode.TabIndex = 156
        Me.lblTypeCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGXAccountNumber
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(801, 409)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.grpNewAccount)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGXAccountNumber"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Select New Account Number"
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNewAccount.ResumeLayout(False)
        CType(Me.cboNewAccountNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
