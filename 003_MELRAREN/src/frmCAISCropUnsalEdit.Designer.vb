<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAISCropUnsalEdit
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAcres As System.Windows.Forms.Label
    Friend WithEvents lblCommodity As System.Windows.Forms.Label
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents ctxtAcres As C1.Win.C1Input.C1NumericEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.lblCommodity = New System.Windows.Forms.Label()
        Me.lblAcres = New System.Windows.Forms.Label()
        Me.ctxtAcres = New C1.Win.C1Input.C1NumericEdit()
        Me.bizAgristabilityCommodityID = New AEPickerLookupAgristability()
        CType(Me.ctxtAcres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAgristabilityCommodityID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(463, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "!!&Cancel!!"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(382, 110)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "!!&Save!!"
        '
        'lblCommodity
        '
        Me.lblCommodity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommodity.Location = New System.Drawing.Point(10, 21)
        Me.lblCommodity.Name = "lblCommodity"
        Me.lblCommodity.Size = New System.Drawing.Size(100, 20)
        Me.lblCommodity.TabIndex = 210
        Me.lblCommodity.Text = "!!Commodity:!!"
        Me.lblCommodity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAcres
        '
        Me.lblAcres.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcres.Location = New System.Drawing.Point(10, 48)
        Me.lblAcres.Name = "lblAcres"
        Me.lblAcres.Size = New System.Drawing.Size(100, 20)
        Me.lblAcres.TabIndex = 212
        Me.lblAcres.Text = "!!Acres:!!"
        Me.lblAcres.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtAcres
        '
        Me.ctxtAcres.Location = New System.Drawing.Point(116, 49)
        Me.ctxtAcres.Name = "ctxtAcres"
        Me.ctxtAcres.Size = New System.Drawing.Size(116, 21)
        Me.ctxtAcres.TabIndex = 2
        Me.ctxtAcres.Tag = Nothing
        '
        'bizAgristabilityCommodityID
        '
        Me.bizAgristabilityCommodityID.AEValue = ""
        Me.bizAgristabilityCommodityID.Location = New System.Drawing.Point(116, 23)
        Me.bizAgristabilityCommodityID.Name = "bizAgristabilityCommodityID"
        Me.bizAgristabilityCommodityID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizAgristabilityCommodityID.Size = New System.Drawing.Size(422, 20)
        Me.bizAgristabilityCommodityID.TabIndex = 1
        '
        'frmCAISCropUnsalEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(550, 143)
        Me.Controls.Add(Me.bizAgristabilityCommodityID)
        Me.Controls.Add(Me.ctxtAcres)
        Me.Controls.Add(Me.lblAcres)
        Me.Controls.Add(Me.lblCommodity)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCAISCropUnsalEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Edit Unharvested!!"
        CType(Me.ctxtAcres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAgristabilityCommodityID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizAgristabilityCommodityID As AEPickerLookupAgristability
End Class
