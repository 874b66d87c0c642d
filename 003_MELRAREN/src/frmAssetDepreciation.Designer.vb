<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetDepreciation
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnGo As GARDENIA.AEButton
    Friend WithEvents btnPrintReport As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents numStartYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInitialYear As System.Windows.Forms.Label
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grpDepreciation As System.Windows.Forms.GroupBox
    Friend WithEvents cboDepreciationType As GARDENIA.AEDropDownString
    Friend WithEvents grpAsset As System.Windows.Forms.GroupBox
    Friend WithEvents cboCCANumber As GARDENIA.AEDropDownString
    Friend WithEvents optByClass As System.Windows.Forms.RadioButton
    Friend WithEvents optIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssetDepreciation))
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.optIndividual = New System.Windows.Forms.RadioButton()
        Me.optByClass = New System.Windows.Forms.RadioButton()
        Me.cboCCANumber = New GARDENIA.AEDropDownString()
        Me.grpAsset = New System.Windows.Forms.GroupBox()
        Me.bizAsset = New MELRAREN.AEPickerLabelCapitalAsset()
        Me.btnGo = New GARDENIA.AEButton()
        Me.cboDepreciationType = New GARDENIA.AEDropDownString()
        Me.btnPrintReport = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.grpDepreciation = New System.Windows.Forms.GroupBox()
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.lblInitialYear = New System.Windows.Forms.Label()
        Me.numStartYear = New System.Windows.Forms.NumericUpDown()
        CType(Me.cboCCANumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAsset.SuspendLayout()
        CType(Me.bizAsset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepreciationType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDepreciation.SuspendLayout()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numStartYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optAll
        '
        Me.optAll.BackColor = System.Drawing.SystemColors.Control
        Me.optAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAll.Location = New System.Drawing.Point(10, 19)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(144, 24)
        Me.optAll.TabIndex = 0
        Me.optAll.Text = "All"
        Me.optAll.UseVisualStyleBackColor = False
        '
        'optIndividual
        '
        Me.optIndividual.BackColor = System.Drawing.SystemColors.Control
        Me.optIndividual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optIndividual.Location = New System.Drawing.Point(10, 68)
        Me.optIndividual.Name = "optIndividual"
        Me.optIndividual.Size = New System.Drawing.Size(144, 24)
        Me.optIndividual.TabIndex = 3
        Me.optIndividual.Text = "Capital asset"
        Me.optIndividual.UseVisualStyleBackColor = False
        '
        'optByClass
        '
        Me.optByClass.BackColor = System.Drawing.SystemColors.Control
        Me.optByClass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optByClass.Location = New System.Drawing.Point(10, 43)
        Me.optByClass.Name = "optByClass"
        Me.optByClass.Size = New System.Drawing.Size(144, 24)
        Me.optByClass.TabIndex = 1
        Me.optByClass.Text = "CCA class"
        Me.optByClass.UseVisualStyleBackColor = False
        '
        'cboCCANumber
        '
        Me.cboCCANumber.Enabled = False
        Me.cboCCANumber.Location = New System.Drawing.Point(160, 44)
        Me.cboCCANumber.Name = "cboCCANumber"
        Me.cboCCANumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCCANumber.Size = New System.Drawing.Size(88, 20)
        Me.cboCCANumber.TabIndex = 2
        '
        'grpAsset
        '
        Me.grpAsset.Controls.Add(Me.bizAsset)
        Me.grpAsset.Controls.Add(Me.optIndividual)
        Me.grpAsset.Controls.Add(Me.cboCCANumber)
        Me.grpAsset.Controls.Add(Me.optByClass)
        Me.grpAsset.Controls.Add(Me.optAll)
        Me.grpAsset.Location = New System.Drawing.Point(4, 4)
        Me.grpAsset.Name = "grpAsset"
        Me.grpAsset.Size = New System.Drawing.Size(496, 100)
        Me.grpAsset.TabIndex = 8
        Me.grpAsset.TabStop = False
        Me.grpAsset.Text = "Asset"
        '
        'bizAsset
        '
        Me.bizAsset.AEValue = ""
        Me.bizAsset.Location = New System.Drawing.Point(160, 72)
        Me.bizAsset.Name = "bizAsset"
        Me.bizAsset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizAsset.Size = New System.Drawing.Size(318, 20)
        Me.bizAsset.TabIndex = 4
        '
        'btnGo
        '
        Me.btnGo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGo.Appearance.Options.UseForeColor = True
        Me.btnGo.Location = New System.Drawing.Point(173, 68)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(75, 23)
        Me.btnGo.TabIndex = 10
        Me.btnGo.Text = "Ca&lculate"
        '
        'cboDepreciationType
        '
        Me.cboDepreciationType.Location = New System.Drawing.Point(9, 36)
        Me.cboDepreciationType.Name = "cboDepreciationType"
        Me.cboDepreciationType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDepreciationType.Size = New System.Drawing.Size(239, 20)
        Me.cboDepreciationType.TabIndex = 11
        '
        'btnPrintReport
        '
        Me.btnPrintReport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrintReport.Appearance.Options.UseForeColor = True
        Me.btnPrintReport.Enabled = False
        Me.btnPrintReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrintReport.Location = New System.Drawing.Point(7, 424)
        Me.btnPrintReport.Name = "btnPrintReport"
        Me.btnPrintReport.Size = New System.Drawing.Size(128, 23)
        Me.btnPrintReport.TabIndex = 37
        Me.btnPrintReport.TabStop = False
        Me.btnPrintReport.Text = "&Print Preview"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(681, 424)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 36
        Me.btnClose.Text = "&Close"
        '
        'grpDepreciation
        '
        Me.grpDepreciation.Controls.Add(Me.cboDepreciationType)
        Me.grpDepreciation.Controls.Add(Me.btnGo)
        Me.grpDepreciation.Location = New System.Drawing.Point(504, 4)
        Me.grpDepreciation.Name = "grpDepreciation"
        Me.grpDepreciation.Size = New System.Drawing.Size(256, 100)
        Me.grpDepreciation.TabIndex = 38
        Me.grpDepreciation.TabStop = False
        Me.grpDepreciation.Text = "Depreciation"
        '
        'cflxMain
        '
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(4, 109)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 20
        Me.cflxMain.Size = New System.Drawing.Size(756, 303)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 39
        '
        'pnl1
        '
        Me.pnl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl1.Location = New System.Drawing.Point(4, 109)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(756, 303)
        Me.pnl1.TabIndex = 40
        '
        'lblInitialYear
        '
        Me.lblInitialYear.Location = New System.Drawing.Point(181, 425)
        Me.lblInitialYear.Name = "lblInitialYear"
        Me.lblInitialYear.Size = New System.Drawing.Size(107, 20)
        Me.lblInitialYear.TabIndex = 41
        Me.lblInitialYear.Text = "Initial year:"
        Me.lblInitialYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numStartYear
        '
        Me.numStartYear.Enabled = False
        Me.numStartYear.Location = New System.Drawing.Point(288, 425)
        Me.numStartYear.Name = "numStartYear"
        Me.numStartYear.ReadOnly = True
        Me.numStartYear.Size = New System.Drawing.Size(59, 21)
        Me.numStartYear.TabIndex = 42
        Me.numStartYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmAssetDepreciation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(764, 455)
        Me.Controls.Add(Me.numStartYear)
        Me.Controls.Add(Me.lblInitialYear)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.grpDepreciation)
        Me.Controls.Add(Me.btnPrintReport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpAsset)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAssetDepreciation"
        Me.Text = "Asset Depreciation"
        CType(Me.cboCCANumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAsset.ResumeLayout(False)
        CType(Me.bizAsset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepreciationType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDepreciation.ResumeLayout(False)
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numStartYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizAsset As AEPickerLabelCapitalAsset
End Class
