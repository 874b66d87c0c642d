<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionDescription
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblChangeFrom = New agxLabel()
        Me.lblInstructions = New agxLabel()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.cboMemorizedList = New GARDENIA.AEMemorized()
        Me.lblChangeTo = New agxLabel()
        Me.txtChangeTo = New agxTextBox()
        CType(Me.cboMemorizedList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChangeTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblChangeFrom
        '
        Me.lblChangeFrom.agxText = "Choose the item to update:"
        Me.lblChangeFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblChangeFrom.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChangeFrom.Location = New System.Drawing.Point(8, 59)
        Me.lblChangeFrom.Name = "lblChangeFrom"
        Me.lblChangeFrom.Size = New System.Drawing.Size(336, 14)
        Me.lblChangeFrom.TabIndex = 198
        Me.lblChangeFrom.Text = "Choose the item to update:"
        '
        'lblInstructions
        '
        Me.lblInstructions.agxText = "This window allows you to update the items in the list."
        Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblInstructions.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblInstructions.Location = New System.Drawing.Point(8, 10)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(355, 41)
        Me.lblInstructions.TabIndex = 204
        Me.lblInstructions.Text = "This window allows you to update the items in the list."
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(287, 174)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(205, 174)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(76, 24)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "&OK"
        '
        'cboMemorizedList
        '
        Me.cboMemorizedList.AEValue = Nothing
        Me.cboMemorizedList.Location = New System.Drawing.Point(10, 77)
        Me.cboMemorizedList.Name = "cboMemorizedList"
        Me.cboMemorizedList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMemorizedList.Size = New System.Drawing.Size(353, 20)
        Me.cboMemorizedList.TabIndex = 0
        '
        'lblChangeTo
        '
        Me.lblChangeTo.agxText = "Enter the new value:"
        Me.lblChangeTo.BackColor = System.Drawing.Color.Transparent
        Me.lblChangeTo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChangeTo.Location = New System.Drawing.Point(8, 107)
        Me.lblChangeTo.Name = "lblChangeTo"
        Me.lblChangeTo.Size = New System.Drawing.Size(355, 14)
        Me.lblChangeTo.TabIndex = 212
        Me.lblChangeTo.Text = "Enter the new value:"
        '
        'txtChangeTo
        '
        Me.txtChangeTo.agxMaxLength = 32767
        Me.txtChangeTo.AutoSize = False
        Me.txtChangeTo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtChangeTo.Location = New System.Drawing.Point(10, 125)
        Me.txtChangeTo.Name = "txtChangeTo"
        Me.txtChangeTo.Size = New System.Drawing.Size(353, 20)
        Me.txtChangeTo.TabIndex = 2
        Me.txtChangeTo.Tag = Nothing
        Me.txtChangeTo.TextDetached = True
        '
        'frmTransactionDescription
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(371, 205)
        Me.Controls.Add(Me.txtChangeTo)
        Me.Controls.Add(Me.lblChangeTo)
        Me.Controls.Add(Me.cboMemorizedList)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.lblChangeFrom)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransactionDescription"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Update/Select From List"
        CType(Me.cboMemorizedList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChangeTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblChangeFrom As agxLabel
    Friend WithEvents lblInstructions As agxLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents cboMemorizedList As GARDENIA.AEMemorized
    Friend WithEvents lblChangeTo As agxLabel
    Friend WithEvents txtChangeTo As agxTextBox
End Class
