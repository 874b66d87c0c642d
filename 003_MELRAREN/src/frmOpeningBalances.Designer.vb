<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpeningBalances
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblBalanceMessage As System.Windows.Forms.Label
    Friend WithEvents cflxOpen As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpeningBalances))
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.cflxOpen = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblBalanceMessage = New System.Windows.Forms.Label()
        CType(Me.cflxOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(491, 464)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(410, 464)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "&Save"
        '
        'lblMessage
        '
        Me.lblMessage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMessage.Location = New System.Drawing.Point(8, 467)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(388, 16)
        Me.lblMessage.TabIndex = 90
        '
        'lblInstructions
        '
        Me.lblInstructions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstructions.Location = New System.Drawing.Point(12, 11)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(551, 125)
        Me.lblInstructions.TabIndex = 91
        '
        'cflxOpen
        '
        Me.cflxOpen.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxOpen.Location = New System.Drawing.Point(12, 142)
        Me.cflxOpen.Name = "cflxOpen"
        Me.cflxOpen.Rows.DefaultSize = 20
        Me.cflxOpen.Size = New System.Drawing.Size(552, 271)
        Me.cflxOpen.StyleInfo = resources.GetString("cflxOpen.StyleInfo")
        Me.cflxOpen.TabIndex = 92
        '
        'lblBalanceMessage
        '
        Me.lblBalanceMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBalanceMessage.Location = New System.Drawing.Point(16, 421)
        Me.lblBalanceMessage.Name = "lblBalanceMessage"
        Me.lblBalanceMessage.Size = New System.Drawing.Size(546, 17)
        Me.lblBalanceMessage.TabIndex = 93
        Me.lblBalanceMessage.Text = "Your opening balance setup is out of balance by: "
        '
        'frmOpeningBalances
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(575, 494)
        Me.Controls.Add(Me.lblBalanceMessage)
        Me.Controls.Add(Me.cflxOpen)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmOpeningBalances"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opening Balances"
        CType(Me.cflxOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
