<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalAssetRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents grpShowCapitalAssets As MELRAREN.agxGroupBox
    Friend WithEvents cboFiscalYear As MELRAREN.AEDropDownFiscal
    Friend WithEvents lblFiscalYear As MELRAREN.agxLabel
    Friend WithEvents optCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents optPurchases As System.Windows.Forms.RadioButton
    Friend WithEvents optSales As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalAssetRptDlg))
        Me.lblFiscalYear = New MELRAREN.agxLabel()
        Me.cboFiscalYear = New MELRAREN.AEDropDownFiscal()
        Me.grpShowCapitalAssets = New MELRAREN.agxGroupBox()
        Me.optCurrent = New System.Windows.Forms.RadioButton()
        Me.optSales = New System.Windows.Forms.RadioButton()
        Me.optPurchases = New System.Windows.Forms.RadioButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpShowCapitalAssets.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFiscalYear
        '
        Me.lblFiscalYear.agxText = "Fiscal Year:"
        Me.lblFiscalYear.BackColor = System.Drawing.Color.Transparent
        Me.lblFiscalYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFiscalYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFiscalYear.Location = New System.Drawing.Point(19, 142)
        Me.lblFiscalYear.Name = "lblFiscalYear"
        Me.lblFiscalYear.Size = New System.Drawing.Size(73, 18)
        Me.lblFiscalYear.TabIndex = 2
        Me.lblFiscalYear.Text = "Fiscal Year:"
        '
        'cboFiscalYear
        '
        Me.cboFiscalYear.Location = New System.Drawing.Point(98, 139)
        Me.cboFiscalYear.Name = "cboFiscalYear"
        Me.cboFiscalYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFiscalYear.Size = New System.Drawing.Size(125, 20)
        Me.cboFiscalYear.TabIndex = 1
        '
        'grpShowCapitalAssets
        '
        Me.grpShowCapitalAssets.agxText = "Type"
        Me.grpShowCapitalAssets.Controls.Add(Me.optCurrent)
        Me.grpShowCapitalAssets.Controls.Add(Me.optSales)
        Me.grpShowCapitalAssets.Controls.Add(Me.optPurchases)
        Me.grpShowCapitalAssets.Controls.Add(Me.optAll)
        Me.grpShowCapitalAssets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpShowCapitalAssets.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpShowCapitalAssets.Location = New System.Drawing.Point(12, 7)
        Me.grpShowCapitalAssets.Name = "grpShowCapitalAssets"
        Me.grpShowCapitalAssets.Size = New System.Drawing.Size(419, 126)
        Me.grpShowCapitalAssets.TabIndex = 0
        Me.grpShowCapitalAssets.TabStop = False
        Me.grpShowCapitalAssets.Text = "Type"
        '
        'optCurrent
        '
        Me.optCurrent.Location = New System.Drawing.Point(10, 24)
        Me.optCurrent.Name = "optCurrent"
        Me.optCurrent.Size = New System.Drawing.Size(316, 17)
        Me.optCurrent.TabIndex = 1
        Me.optCurrent.TabStop = True
        Me.optCurrent.Text = "Current - show assets currently in possession"
        Me.optCurrent.UseVisualStyleBackColor = True
        '
        'optSales
        '
        Me.optSales.Location = New System.Drawing.Point(10, 93)
        Me.optSales.Name = "optSales"
        Me.optSales.Size = New System.Drawing.Size(402, 17)
        Me.optSales.TabIndex = 2
        Me.optSales.TabStop = True
        Me.optSales.Text = "Sales"
        Me.optSales.UseVisualStyleBackColor = True
        '
        'optPurchases
        '
        Me.optPurchases.Location = New System.Drawing.Point(10, 70)
        Me.optPurchases.Name = "optPurchases"
        Me.optPurchases.Size = New System.Drawing.Size(402, 17)
        Me.optPurchases.TabIndex = 1
        Me.optPurchases.TabStop = True
        Me.optPurchases.Text = "Purchases"
        Me.optPurchases.UseVisualStyleBackColor = True
        '
        'optAll
        '
        Me.optAll.Location = New System.Drawing.Point(10, 47)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(316, 17)
        Me.optAll.TabIndex = 0
        Me.optAll.TabStop = True
        Me.optAll.Tag = "All"
        Me.optAll.Text = "All"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'frmCapitalAssetRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(496, 399)
        Me.Controls.Add(Me.lblFiscalYear)
        Me.Controls.Add(Me.cboFiscalYear)
        Me.Controls.Add(Me.grpShowCapitalAssets)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCapitalAssetRptDlg"
        Me.Text = "Capital Asset Report Setup"
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpShowCapitalAssets.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
