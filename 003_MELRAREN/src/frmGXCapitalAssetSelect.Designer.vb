<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXCapitalAssetSelect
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
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnSelect As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnAdd As GARDENIA.AEButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXCapitalAssetSelect))
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnSelect = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnAdd = New GARDENIA.AEButton()
        CType(Me.cflxMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'cflxMain
        '
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(8, 8)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 20
        Me.cflxMain.Size = New System.Drawing.Size(424, 272)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 1
        '
        'btnSelect
        '
        Me.btnSelect.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Appearance.Options.UseForeColor = true
        Me.btnSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSelect.Location = New System.Drawing.Point(277, 304)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 8
        Me.btnSelect.Text = "&Select"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = true
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(358, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = true
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(8, 304)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.Visible = false
        '
        'frmGXCapitalAssetSelect
        '
        Me.AEDialog = true
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(442, 334)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cflxMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGXCapitalAssetSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Capital Asset"
        CType(Me.cflxMain,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
End Class
