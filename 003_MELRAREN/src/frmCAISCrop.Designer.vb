<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAISCrop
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

    Friend WithEvents lblUnharvestedLabel As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblUnsalvageableAcres As System.Windows.Forms.Label
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnUnsalvageable As GARDENIA.AEButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAISCrop))
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.btnUnsalvageable = New GARDENIA.AEButton()
        Me.lblUnsalvageableAcres = New System.Windows.Forms.Label()
        Me.lblUnharvestedLabel = New System.Windows.Forms.Label()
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
        Me.lblHeader.Text = "!! Crops Worksheet!!"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUnsalvageable
        '
        Me.btnUnsalvageable.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnUnsalvageable.Appearance.Options.UseForeColor = True
        Me.btnUnsalvageable.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnUnsalvageable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUnsalvageable.Location = New System.Drawing.Point(262, 364)
        Me.btnUnsalvageable.Name = "btnUnsalvageable"
        Me.btnUnsalvageable.Size = New System.Drawing.Size(75, 23)
        Me.btnUnsalvageable.TabIndex = 91
        Me.btnUnsalvageable.Text = "!!Edit...!!"
        '
        'lblUnsalvageableAcres
        '
        Me.lblUnsalvageableAcres.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUnsalvageableAcres.Location = New System.Drawing.Point(168, 364)
        Me.lblUnsalvageableAcres.Name = "lblUnsalvageableAcres"
        Me.lblUnsalvageableAcres.Size = New System.Drawing.Size(88, 20)
        Me.lblUnsalvageableAcres.TabIndex = 108
        Me.lblUnsalvageableAcres.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnharvestedLabel
        '
        Me.lblUnharvestedLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnharvestedLabel.Location = New System.Drawing.Point(6, 364)
        Me.lblUnharvestedLabel.Name = "lblUnharvestedLabel"
        Me.lblUnharvestedLabel.Size = New System.Drawing.Size(168, 20)
        Me.lblUnharvestedLabel.TabIndex = 107
        Me.lblUnharvestedLabel.Text = "!!Unharvested Acres:!!"
        Me.lblUnharvestedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCAISCrop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(768, 393)
        Me.Controls.Add(Me.lblUnsalvageableAcres)
        Me.Controls.Add(Me.lblUnharvestedLabel)
        Me.Controls.Add(Me.btnUnsalvageable)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.lblHeader)
        Me.Name = "frmCAISCrop"
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
