<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAISCropUnsal
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnDelete As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAISCropUnsal))
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnDelete = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cflxMain
        '
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(9, 9)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 20
        Me.cflxMain.Size = New System.Drawing.Size(639, 247)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 11
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Appearance.Options.UseForeColor = True
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(658, 64)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "!!&Delete!!"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(658, 232)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "!!&Close!!"
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(658, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "!!&Add!!"
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(658, 36)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 8
        Me.btnEdit.Text = "!!&Edit!!"
        '
        'frmCAISCropUnsal
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(740, 266)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCAISCropUnsal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!AgriStability Crop Unharvested!!"
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
