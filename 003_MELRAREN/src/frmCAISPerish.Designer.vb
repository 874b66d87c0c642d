<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAISPerish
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAISPerish))
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.btnRemaining = New GARDENIA.AEButton()
        Me.btnDumped = New GARDENIA.AEButton()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cflxMain
        '
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.cflxMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cflxMain.Location = New System.Drawing.Point(4, 29)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 19
        Me.cflxMain.Size = New System.Drawing.Size(760, 327)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 0
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(764, 24)
        Me.lblHeader.TabIndex = 3
        Me.lblHeader.Text = "!! Perishable Crop Inventory Worksheet by Sales Records!!"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRemaining
        '
        Me.btnRemaining.Location = New System.Drawing.Point(4, 364)
        Me.btnRemaining.Name = "btnRemaining"
        Me.btnRemaining.Size = New System.Drawing.Size(120, 23)
        Me.btnRemaining.TabIndex = 127
        Me.btnRemaining.Text = "!!Remaining Inventory!!"
        '
        'btnDumped
        '
        Me.btnDumped.Location = New System.Drawing.Point(130, 364)
        Me.btnDumped.Name = "btnDumped"
        Me.btnDumped.Size = New System.Drawing.Size(136, 23)
        Me.btnDumped.TabIndex = 128
        Me.btnDumped.Text = "!!Inventory Dumped!!"
        '
        'frmCAISPerish
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(768, 393)
        Me.Controls.Add(Me.btnDumped)
        Me.Controls.Add(Me.btnRemaining)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.lblHeader)
        Me.Name = "frmCAISPerish"
        Me.Text = "frmCaisPEIPage2"
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#Region " GXBHA Code "
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnRemaining As GARDENIA.AEButton
    Friend WithEvents btnDumped As GARDENIA.AEButton

#End Region

End Class
