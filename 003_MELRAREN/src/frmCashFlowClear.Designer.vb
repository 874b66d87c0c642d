<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashFlowClear
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnClear As GARDENIA.AEButton
    Friend WithEvents rdbSheet As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCol As System.Windows.Forms.RadioButton
    Friend WithEvents rdbRow As System.Windows.Forms.RadioButton
    Friend WithEvents grpClear As System.Windows.Forms.GroupBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.grpClear = New System.Windows.Forms.GroupBox()
        Me.rdbSheet = New System.Windows.Forms.RadioButton()
        Me.rdbCol = New System.Windows.Forms.RadioButton()
        Me.rdbRow = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnClear = New GARDENIA.AEButton()
        Me.grpClear.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(16, 6)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(256, 53)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.Text = "Clear the cash flow values based on the selected option."
        '
        'grpClear
        '
        Me.grpClear.Controls.Add(Me.rdbSheet)
        Me.grpClear.Controls.Add(Me.rdbCol)
        Me.grpClear.Controls.Add(Me.rdbRow)
        Me.grpClear.Location = New System.Drawing.Point(16, 56)
        Me.grpClear.Name = "grpClear"
        Me.grpClear.Size = New System.Drawing.Size(248, 112)
        Me.grpClear.TabIndex = 2
        Me.grpClear.TabStop = False
        '
        'rdbSheet
        '
        Me.rdbSheet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbSheet.Location = New System.Drawing.Point(16, 80)
        Me.rdbSheet.Name = "rdbSheet"
        Me.rdbSheet.Size = New System.Drawing.Size(200, 24)
        Me.rdbSheet.TabIndex = 2
        Me.rdbSheet.Text = "All"
        '
        'rdbCol
        '
        Me.rdbCol.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbCol.Location = New System.Drawing.Point(16, 48)
        Me.rdbCol.Name = "rdbCol"
        Me.rdbCol.Size = New System.Drawing.Size(200, 24)
        Me.rdbCol.TabIndex = 1
        Me.rdbCol.Text = "Column"
        '
        'rdbRow
        '
        Me.rdbRow.Checked = True
        Me.rdbRow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbRow.Location = New System.Drawing.Point(16, 16)
        Me.rdbRow.Name = "rdbRow"
        Me.rdbRow.Size = New System.Drawing.Size(200, 24)
        Me.rdbRow.TabIndex = 0
        Me.rdbRow.TabStop = True
        Me.rdbRow.Text = "Row"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(192, 178)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "&Cancel"
        '
        'btnClear
        '
        Me.btnClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Appearance.Options.UseForeColor = True
        Me.btnClear.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClear.Location = New System.Drawing.Point(111, 178)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 20
        Me.btnClear.Text = "&Apply"
        '
        'frmCashFlowClear
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(274, 209)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpClear)
        Me.Controls.Add(Me.lblDescription)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCashFlowClear"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clear"
        Me.grpClear.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
