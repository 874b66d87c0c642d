<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaseWareExport
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnExport As GARDENIA.AEButton
    Friend WithEvents btnDone As GARDENIA.AEButton
    Friend WithEvents cboYear As MELRAREN.AEDropDownFiscal
    Friend WithEvents lblProgressStatus As System.Windows.Forms.Label
    Friend WithEvents grpYear As System.Windows.Forms.GroupBox
    Friend WithEvents barProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents cboEnterprise As GARDENIA.AEDropDownString
    Friend WithEvents optAccrual As System.Windows.Forms.RadioButton
    Friend WithEvents optCash As System.Windows.Forms.RadioButton
    Friend WithEvents optBalancesTransactions As System.Windows.Forms.RadioButton
    Friend WithEvents optBalancesOnly As System.Windows.Forms.RadioButton
    Friend WithEvents grpEnterprise As System.Windows.Forms.GroupBox
    Friend WithEvents grpAccountingMethod As System.Windows.Forms.GroupBox
    Friend WithEvents grpExportType As System.Windows.Forms.GroupBox
    Friend WithEvents lblExportFileNameLabel As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblExportFileNameLabel = New System.Windows.Forms.Label
        Me.grpExportType = New System.Windows.Forms.GroupBox
        Me.optBalancesTransactions = New System.Windows.Forms.RadioButton
        Me.optBalancesOnly = New System.Windows.Forms.RadioButton
        Me.grpAccountingMethod = New System.Windows.Forms.GroupBox
        Me.optCash = New System.Windows.Forms.RadioButton
        Me.optAccrual = New System.Windows.Forms.RadioButton
        Me.grpEnterprise = New System.Windows.Forms.GroupBox
        Me.cboEnterprise = New GARDENIA.AEDropDownString
        Me.btnExport = New GARDENIA.AEButton
        Me.btnDone = New GARDENIA.AEButton
        Me.barProgress = New System.Windows.Forms.ProgressBar
        Me.lblProgressStatus = New System.Windows.Forms.Label
        Me.grpYear = New System.Windows.Forms.GroupBox
        Me.cboYear = New MELRAREN.AEDropDownFiscal
        Me.filExport = New GARDENIA.AEPickerLabelSaveAs
        Me.grpExportType.SuspendLayout()
        Me.grpAccountingMethod.SuspendLayout()
        Me.grpEnterprise.SuspendLayout()
        CType(Me.cboEnterprise.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYear.SuspendLayout()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filExport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblExportFileNameLabel
        '
        Me.lblExportFileNameLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExportFileNameLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExportFileNameLabel.Location = New System.Drawing.Point(5, 13)
        Me.lblExportFileNameLabel.Name = "lblExportFileNameLabel"
        Me.lblExportFileNameLabel.Size = New System.Drawing.Size(192, 14)
        Me.lblExportFileNameLabel.TabIndex = 50
        Me.lblExportFileNameLabel.Text = "Export file name:"
        '
        'grpExportType
        '
        Me.grpExportType.Controls.Add(Me.optBalancesTransactions)
        Me.grpExportType.Controls.Add(Me.optBalancesOnly)
        Me.grpExportType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpExportType.Location = New System.Drawing.Point(8, 72)
        Me.grpExportType.Name = "grpExportType"
        Me.grpExportType.Size = New System.Drawing.Size(200, 86)
        Me.grpExportType.TabIndex = 51
        Me.grpExportType.TabStop = False
        Me.grpExportType.Text = "Type"
        '
        'optBalancesTransactions
        '
        Me.optBalancesTransactions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBalancesTransactions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optBalancesTransactions.Location = New System.Drawing.Point(16, 52)
        Me.optBalancesTransactions.Name = "optBalancesTransactions"
        Me.optBalancesTransactions.Size = New System.Drawing.Size(176, 17)
        Me.optBalancesTransactions.TabIndex = 1
        Me.optBalancesTransactions.Text = "Balances and transactions"
        '
        'optBalancesOnly
        '
        Me.optBalancesOnly.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBalancesOnly.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optBalancesOnly.Location = New System.Drawing.Point(16, 26)
        Me.optBalancesOnly.Name = "optBalancesOnly"
        Me.optBalancesOnly.Size = New System.Drawing.Size(176, 17)
        Me.optBalancesOnly.TabIndex = 0
        Me.optBalancesOnly.Text = "Balances only"
        '
        'grpAccountingMethod
        '
        Me.grpAccountingMethod.Controls.Add(Me.optCash)
        Me.grpAccountingMethod.Controls.Add(Me.optAccrual)
        Me.grpAccountingMethod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAccountingMethod.Location = New System.Drawing.Point(219, 72)
        Me.grpAccountingMethod.Name = "grpAccountingMethod"
        Me.grpAccountingMethod.Size = New System.Drawing.Size(210, 86)
        Me.grpAccountingMethod.TabIndex = 52
        Me.grpAccountingMethod.TabStop = False
        Me.grpAccountingMethod.Text = "Method"
        '
        'optCash
        '
        Me.optCash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCash.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCash.Location = New System.Drawing.Point(16, 52)
        Me.optCash.Name = "optCash"
        Me.optCash.Size = New System.Drawing.Size(168, 17)
        Me.optCash.TabIndex = 3
        Me.optCash.Text = "Cash"
        '
        'optAccrual
        '
        Me.optAccrual.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAccrual.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccrual.Location = New System.Drawing.Point(16, 26)
        Me.optAccrual.Name = "optAccrual"
        Me.optAccrual.Size = New System.Drawing.Size(168, 17)
        Me.optAccrual.TabIndex = 2
        Me.optAccrual.Text = "Accrual"
        '
        'grpEnterprise
        '
        Me.grpEnterprise.Controls.Add(Me.cboEnterprise)
        Me.grpEnterprise.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEnterprise.Location = New System.Drawing.Point(8, 173)
        Me.grpEnterprise.Name = "grpEnterprise"
        Me.grpEnterprise.Size = New System.Drawing.Size(200, 60)
        Me.grpEnterprise.TabIndex = 53
        Me.grpEnterprise.TabStop = False
        Me.grpEnterprise.Text = "Enterprise"
        '
        'cboEnterprise
        '
        Me.cboEnterprise.Location = New System.Drawing.Point(7, 26)
        Me.cboEnterprise.Name = "cboEnterprise"
        Me.cboEnterprise.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEnterprise.Properties.Appearance.Options.UseFont = True
        Me.cboEnterprise.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEnterprise.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboEnterprise.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEnterprise.Size = New System.Drawing.Size(186, 20)
        Me.cboEnterprise.TabIndex = 0
        '
        'btnExport
        '
        Me.btnExport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnExport.Appearance.Options.UseForeColor = True
        Me.btnExport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExport.Location = New System.Drawing.Point(273, 296)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 56
        Me.btnExport.Text = "&Export"
        '
        'btnDone
        '
        Me.btnDone.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDone.Appearance.Options.UseForeColor = True
        Me.btnDone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDone.Location = New System.Drawing.Point(354, 296)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.TabIndex = 55
        Me.btnDone.Text = "&Cancel"
        '
        'barProgress
        '
        Me.barProgress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.barProgress.Location = New System.Drawing.Point(8, 255)
        Me.barProgress.Name = "barProgress"
        Me.barProgress.Size = New System.Drawing.Size(421, 17)
        Me.barProgress.TabIndex = 57
        Me.barProgress.Visible = False
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProgressStatus.Location = New System.Drawing.Point(8, 296)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.Size = New System.Drawing.Size(259, 22)
        Me.lblProgressStatus.TabIndex = 58
        '
        'grpYear
        '
        Me.grpYear.Controls.Add(Me.cboYear)
        Me.grpYear.Location = New System.Drawing.Point(219, 173)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(210, 60)
        Me.grpYear.TabIndex = 61
        Me.grpYear.TabStop = False
        Me.grpYear.Text = "Fiscal Year"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(7, 26)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(196, 20)
        Me.cboYear.TabIndex = 18
        '
        'filExport
        '
        Me.filExport.AEValue = ""
        Me.filExport.Location = New System.Drawing.Point(8, 33)
        Me.filExport.Name = "filExport"
        Me.filExport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filExport.Size = New System.Drawing.Size(421, 20)
        Me.filExport.TabIndex = 0
        '
        'frmCaseWareExport
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(441, 328)
        Me.Controls.Add(Me.filExport)
        Me.Controls.Add(Me.grpYear)
        Me.Controls.Add(Me.lblProgressStatus)
        Me.Controls.Add(Me.barProgress)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.grpEnterprise)
        Me.Controls.Add(Me.grpAccountingMethod)
        Me.Controls.Add(Me.grpExportType)
        Me.Controls.Add(Me.lblExportFileNameLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCaseWareExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export To CaseWare"
        Me.grpExportType.ResumeLayout(False)
        Me.grpAccountingMethod.ResumeLayout(False)
        Me.grpEnterprise.ResumeLayout(False)
        CType(Me.cboEnterprise.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYear.ResumeLayout(False)
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filExport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents filExport As GARDENIA.AEPickerLabelSaveAs
End Class
