<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXConvert
    Inherits MELRAREN.frmBase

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
        Me.btnConvert = New GARDENIA.AEButton()
        Me.btnOld = New GARDENIA.AEButton()
        Me.btnNew = New GARDENIA.AEButton()
        Me.lblOld = New agxLabel()
        Me.lblNew = New agxLabel()
        Me.btnClose = New GARDENIA.AEButton()
        Me.lblOldPath = New agxLabelPath()
        Me.lblNewPath = New agxLabelPath()
        Me.SuspendLayout()
        '
        'btnConvert
        '
        Me.btnConvert.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnConvert.Appearance.Options.UseForeColor = True
        Me.btnConvert.Location = New System.Drawing.Point(368, 121)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(75, 23)
        Me.btnConvert.TabIndex = 6
        Me.btnConvert.Text = "!!Convert"
        '
        'btnOld
        '
        Me.btnOld.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOld.Appearance.Options.UseForeColor = True
        Me.btnOld.Location = New System.Drawing.Point(449, 31)
        Me.btnOld.Name = "btnOld"
        Me.btnOld.Size = New System.Drawing.Size(75, 23)
        Me.btnOld.TabIndex = 2
        Me.btnOld.Text = "!!Browse..."
        '
        'btnNew
        '
        Me.btnNew.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNew.Appearance.Options.UseForeColor = True
        Me.btnNew.Location = New System.Drawing.Point(449, 76)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 5
        Me.btnNew.Text = "!!Browse..."
        '
        'lblOld
        '
        Me.lblOld.agxText = "!!Old database (2012-04):"
        Me.lblOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOld.BackColor = System.Drawing.Color.Transparent
        Me.lblOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblOld.Location = New System.Drawing.Point(12, 9)
        Me.lblOld.Name = "lblOld"
        Me.lblOld.Size = New System.Drawing.Size(512, 22)
        Me.lblOld.TabIndex = 0
        Me.lblOld.Text = "!!Old database (2012-04):"
        Me.lblOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNew
        '
        Me.lblNew.agxText = "!!New database (2013):"
        Me.lblNew.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNew.BackColor = System.Drawing.Color.Transparent
        Me.lblNew.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblNew.Location = New System.Drawing.Point(12, 54)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(512, 22)
        Me.lblNew.TabIndex = 3
        Me.lblNew.Text = "!!New database (2013):"
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(449, 121)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "!!Close"
        '
        'lblOldPath
        '
        Me.lblOldPath.agxBackColor = System.Drawing.SystemColors.Control
        Me.lblOldPath.agxBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldPath.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOldPath.AutoEllipsis = True
        Me.lblOldPath.BackColor = System.Drawing.SystemColors.Control
        Me.lblOldPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldPath.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblOldPath.Location = New System.Drawing.Point(12, 31)
        Me.lblOldPath.Name = "lblOldPath"
        Me.lblOldPath.Size = New System.Drawing.Size(431, 23)
        Me.lblOldPath.TabIndex = 1
        Me.lblOldPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNewPath
        '
        Me.lblNewPath.agxBackColor = System.Drawing.SystemColors.Control
        Me.lblNewPath.agxBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewPath.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewPath.AutoEllipsis = True
        Me.lblNewPath.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewPath.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblNewPath.Location = New System.Drawing.Point(12, 76)
        Me.lblNewPath.Name = "lblNewPath"
        Me.lblNewPath.Size = New System.Drawing.Size(431, 23)
        Me.lblNewPath.TabIndex = 4
        Me.lblNewPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGXConvert
        '
        Me.AEAutoResizeNoGrids = True
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(536, 156)
        Me.Controls.Add(Me.lblNewPath)
        Me.Controls.Add(Me.lblOldPath)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnOld)
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.lblOld)
        Me.Name = "frmGXConvert"
        Me.Text = "!!Import AgExpert Analyst 2012-04 data file"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnConvert As GARDENIA.AEButton
    Friend WithEvents btnOld As GARDENIA.AEButton
    Friend WithEvents btnNew As GARDENIA.AEButton
    Friend WithEvents lblOld As agxLabel
    Friend WithEvents lblNew As agxLabel
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents lblOldPath As agxLabelPath
    Friend WithEvents lblNewPath As agxLabelPath
End Class
