<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDbRebuild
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
        Me.lblRebuildDescription = New System.Windows.Forms.Label()
        Me.lblSourceCaption = New System.Windows.Forms.Label()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnRebuild = New GARDENIA.AEButton()
        Me.filData = New GARDENIA.AEPickerLabelFile()
        CType(Me.filData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRebuildDescription
        '
        Me.lblRebuildDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblRebuildDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRebuildDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRebuildDescription.Location = New System.Drawing.Point(12, 9)
        Me.lblRebuildDescription.Name = "lblRebuildDescription"
        Me.lblRebuildDescription.Size = New System.Drawing.Size(454, 52)
        Me.lblRebuildDescription.TabIndex = 1
        Me.lblRebuildDescription.Text = "The rebuild utility detects any invalid data and compacts the data file to remove wasted space."
        '
        'lblSourceCaption
        '
        Me.lblSourceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSourceCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSourceCaption.Location = New System.Drawing.Point(12, 63)
        Me.lblSourceCaption.Name = "lblSourceCaption"
        Me.lblSourceCaption.Size = New System.Drawing.Size(454, 25)
        Me.lblSourceCaption.TabIndex = 32
        Me.lblSourceCaption.Text = "Choose the data file you would like to rebuild:"
        Me.lblSourceCaption.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.Location = New System.Drawing.Point(391, 185)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 59
        Me.btnCancel.Text = "Cancel"
        '
        'btnRebuild
        '
        Me.btnRebuild.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRebuild.Appearance.Options.UseForeColor = True
        Me.btnRebuild.Location = New System.Drawing.Point(310, 185)
        Me.btnRebuild.Name = "btnRebuild"
        Me.btnRebuild.Size = New System.Drawing.Size(75, 23)
        Me.btnRebuild.TabIndex = 60
        Me.btnRebuild.Text = "Rebuild"
        '
        'filData
        '
        Me.filData.AEInError = False
        Me.filData.AEValue = ""
        Me.filData.EditValue = ""
        Me.filData.Location = New System.Drawing.Point(15, 93)
        Me.filData.Name = "filData"
        Me.filData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filData.Size = New System.Drawing.Size(451, 20)
        Me.filData.TabIndex = 112
        '
        'frmDbRebuild
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(478, 220)
        Me.Controls.Add(Me.filData)
        Me.Controls.Add(Me.btnRebuild)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblSourceCaption)
        Me.Controls.Add(Me.lblRebuildDescription)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmDbRebuild"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rebuild"
        CType(Me.filData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblSourceCaption As System.Windows.Forms.Label
    Friend WithEvents lblRebuildDescription As System.Windows.Forms.Label
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnRebuild As GARDENIA.AEButton
    Friend WithEvents filData As GARDENIA.AEPickerLabelFile
End Class
