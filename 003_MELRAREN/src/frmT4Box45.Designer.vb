<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmT4Box45
    Inherits MELRAREN.frmBase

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmT4Box45))
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.lblT4Box45 = New System.Windows.Forms.Label()
        Me.cboT4Box45 = New GARDENIA.AEDropDownString()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.ctxtEmployeeList = New C1.Win.C1Input.C1TextBox()
        CType(Me.cboT4Box45.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtEmployeeList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(554, 367)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(473, 367)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        '
        'lblT4Box45
        '
        Me.lblT4Box45.BackColor = System.Drawing.Color.Transparent
        Me.lblT4Box45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT4Box45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT4Box45.Location = New System.Drawing.Point(12, 223)
        Me.lblT4Box45.Name = "lblT4Box45"
        Me.lblT4Box45.Size = New System.Drawing.Size(281, 20)
        Me.lblT4Box45.TabIndex = 62
        Me.lblT4Box45.Text = "T4 Box 45:"
        Me.lblT4Box45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboT4Box45
        '
        Me.cboT4Box45.Location = New System.Drawing.Point(12, 246)
        Me.cboT4Box45.Name = "cboT4Box45"
        Me.cboT4Box45.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboT4Box45.Properties.Appearance.Options.UseFont = True
        Me.cboT4Box45.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboT4Box45.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboT4Box45.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboT4Box45.Size = New System.Drawing.Size(281, 20)
        Me.cboT4Box45.TabIndex = 1
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblInstructions.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstructions.Location = New System.Drawing.Point(12, 14)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(344, 203)
        Me.lblInstructions.TabIndex = 64
        Me.lblInstructions.Text = resources.GetString("lblInstructions.Text")
        '
        'ctxtEmployeeList
        '
        Me.ctxtEmployeeList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctxtEmployeeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtEmployeeList.Location = New System.Drawing.Point(380, 12)
        Me.ctxtEmployeeList.Multiline = True
        Me.ctxtEmployeeList.Name = "ctxtEmployeeList"
        Me.ctxtEmployeeList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ctxtEmployeeList.Size = New System.Drawing.Size(248, 331)
        Me.ctxtEmployeeList.TabIndex = 65
        Me.ctxtEmployeeList.TabStop = False
        Me.ctxtEmployeeList.Tag = Nothing
        '
        'frmT4Box45
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(641, 402)
        Me.Controls.Add(Me.ctxtEmployeeList)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.lblT4Box45)
        Me.Controls.Add(Me.cboT4Box45)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmT4Box45"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employer-offered dental benefits (T4 Box 45)"
        CType(Me.cboT4Box45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtEmployeeList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents lblT4Box45 As Label
    Friend WithEvents cboT4Box45 As GARDENIA.AEDropDownString
    Friend WithEvents lblInstructions As Label
    Friend WithEvents ctxtEmployeeList As C1.Win.C1Input.C1TextBox
End Class
