<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountRenumber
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
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.txtNewAccountNumber = New agxTextBoxSpecial()
        Me.lblRenumberTo = New agxLabel()
        Me.lblRenumberFrom = New agxLabel()
        Me.lblRenumberFromName = New agxLabel()
        Me.lblInstructions = New System.Windows.Forms.Label()
        CType(Me.txtNewAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(391, 173)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(309, 173)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(76, 24)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&OK"
        '
        'txtNewAccountNumber
        '
        Me.txtNewAccountNumber.agxValue = ""
        Me.txtNewAccountNumber.AutoSize = False
        Me.txtNewAccountNumber.EmptyAsNull = True
        Me.txtNewAccountNumber.ErrorInfo.BeepOnError = True
        Me.txtNewAccountNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtNewAccountNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtNewAccountNumber.Location = New System.Drawing.Point(160, 108)
        Me.txtNewAccountNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNewAccountNumber.MaskInfo.SkipOptional = False
        Me.txtNewAccountNumber.Name = "txtNewAccountNumber"
        Me.txtNewAccountNumber.Size = New System.Drawing.Size(88, 20)
        Me.txtNewAccountNumber.TabIndex = 1
        Me.txtNewAccountNumber.Tag = Nothing
        Me.txtNewAccountNumber.Value = ""
        '
        'lblRenumberTo
        '
        Me.lblRenumberTo.agxText = "!!Renumber To:"
        Me.lblRenumberTo.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRenumberTo.BackColor = System.Drawing.Color.Transparent
        Me.lblRenumberTo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblRenumberTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRenumberTo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRenumberTo.Location = New System.Drawing.Point(8, 108)
        Me.lblRenumberTo.Name = "lblRenumberTo"
        Me.lblRenumberTo.Size = New System.Drawing.Size(152, 20)
        Me.lblRenumberTo.TabIndex = 30
        Me.lblRenumberTo.Text = "!!Renumber To:"
        Me.lblRenumberTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRenumberFrom
        '
        Me.lblRenumberFrom.agxText = "!!Renumber From:"
        Me.lblRenumberFrom.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRenumberFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblRenumberFrom.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblRenumberFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRenumberFrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRenumberFrom.Location = New System.Drawing.Point(8, 72)
        Me.lblRenumberFrom.Name = "lblRenumberFrom"
        Me.lblRenumberFrom.Size = New System.Drawing.Size(152, 20)
        Me.lblRenumberFrom.TabIndex = 29
        Me.lblRenumberFrom.Text = "!!Renumber From:"
        Me.lblRenumberFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRenumberFromName
        '
        Me.lblRenumberFromName.agxBackColor = System.Drawing.SystemColors.Control
        Me.lblRenumberFromName.agxBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRenumberFromName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRenumberFromName.BackColor = System.Drawing.SystemColors.Control
        Me.lblRenumberFromName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRenumberFromName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblRenumberFromName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRenumberFromName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRenumberFromName.Location = New System.Drawing.Point(160, 73)
        Me.lblRenumberFromName.Name = "lblRenumberFromName"
        Me.lblRenumberFromName.Size = New System.Drawing.Size(304, 20)
        Me.lblRenumberFromName.TabIndex = 0
        Me.lblRenumberFromName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInstructions
        '
        Me.lblInstructions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstructions.Location = New System.Drawing.Point(8, 8)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(456, 52)
        Me.lblInstructions.TabIndex = 28
        Me.lblInstructions.Text = "!!Renumber instructions"
        '
        'frmAccountRenumber
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(475, 204)
        Me.Controls.Add(Me.txtNewAccountNumber)
        Me.Controls.Add(Me.lblRenumberTo)
        Me.Controls.Add(Me.lblRenumberFrom)
        Me.Controls.Add(Me.lblRenumberFromName)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Name = "frmAccountRenumber"
        Me.Text = "!!Renumber Account"
        CType(Me.txtNewAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents txtNewAccountNumber As agxTextBoxSpecial
    Friend WithEvents lblRenumberTo As agxLabel
    Friend WithEvents lblRenumberFrom As agxLabel
    Friend WithEvents lblRenumberFromName As agxLabel
    Friend WithEvents lblInstructions As Label

End Class
