<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAIS
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents mtabpCaisPerish As New System.Windows.Forms.TabPage
    Friend WithEvents mtabpCaisPay As New System.Windows.Forms.TabPage
    Friend WithEvents mtabpCaisRec As New System.Windows.Forms.TabPage
    Friend WithEvents mtabpCaisInputs As New System.Windows.Forms.TabPage
    Friend WithEvents mtabpCaisCrop As New System.Windows.Forms.TabPage
    Friend WithEvents mtabpCaisLive As New System.Windows.Forms.TabPage
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnGenerateReport As GARDENIA.AEButton
    Friend WithEvents cboYear As AEDropDownFiscal
    Friend WithEvents btnExport As GARDENIA.AEButton
    Friend WithEvents btnResale As GARDENIA.AEButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAIS))
        Me.btnCancel = New GARDENIA.AEButton()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnGenerateReport = New GARDENIA.AEButton()
        Me.btnResale = New GARDENIA.AEButton()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.cboYear = New AEDropDownFiscal()
        Me.btnExport = New GARDENIA.AEButton()
        Me.flwButtons = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(717, 455)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "!!&Close!!"
        '
        'tabMain
        '
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.ItemSize = New System.Drawing.Size(44, 18)
        Me.tabMain.Location = New System.Drawing.Point(9, 8)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(784, 426)
        Me.tabMain.TabIndex = 92
        Me.tabMain.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(636, 455)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 100
        Me.btnSave.Text = "!!&Save!!"
        '
        'btnGenerateReport
        '
        Me.btnGenerateReport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGenerateReport.Appearance.Options.UseForeColor = True
        Me.btnGenerateReport.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGenerateReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGenerateReport.Location = New System.Drawing.Point(114, 4)
        Me.btnGenerateReport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.btnGenerateReport.Name = "btnGenerateReport"
        Me.btnGenerateReport.Size = New System.Drawing.Size(144, 23)
        Me.btnGenerateReport.TabIndex = 93
        Me.btnGenerateReport.Text = "!!Generate &Worksheet!!"
        '
        'btnResale
        '
        Me.btnResale.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnResale.Appearance.Options.UseForeColor = True
        Me.btnResale.Location = New System.Drawing.Point(264, 4)
        Me.btnResale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.btnResale.Name = "btnResale"
        Me.btnResale.Size = New System.Drawing.Size(140, 23)
        Me.btnResale.TabIndex = 94
        Me.btnResale.Text = "!!&Resale Accounts!!"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(3, 8)
        Me.lblYear.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 13)
        Me.lblYear.TabIndex = 102
        Me.lblYear.Text = "Year:"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(41, 5)
        Me.cboYear.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(67, 20)
        Me.cboYear.TabIndex = 103
        '
        'btnExport
        '
        Me.btnExport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnExport.Appearance.Options.UseForeColor = True
        Me.btnExport.Location = New System.Drawing.Point(410, 4)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(140, 23)
        Me.btnExport.TabIndex = 104
        Me.btnExport.Text = "!!&Export to Excell!!"
        '
        'flwButtons
        '
        Me.flwButtons.Controls.Add(Me.lblYear)
        Me.flwButtons.Controls.Add(Me.cboYear)
        Me.flwButtons.Controls.Add(Me.btnGenerateReport)
        Me.flwButtons.Controls.Add(Me.btnResale)
        Me.flwButtons.Controls.Add(Me.btnExport)
        Me.flwButtons.Location = New System.Drawing.Point(9, 451)
        Me.flwButtons.Name = "flwButtons"
        Me.flwButtons.Size = New System.Drawing.Size(609, 33)
        Me.flwButtons.TabIndex = 105
        '
        'frmCAIS
        '
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(801, 485)
        Me.Controls.Add(Me.flwButtons)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(817, 523)
        Me.Name = "frmCAIS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "!!AgriStability Report Setup!!"
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwButtons.ResumeLayout(False)
        Me.flwButtons.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flwButtons As System.Windows.Forms.FlowLayoutPanel
End Class
