<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChartOfAccountsRptDlg
    Inherits MELRAREN.agxReportForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChartOfAccountsRptDlg))
        Me.chkActive = New GARDENIA.AECheckEdit()
        Me.grpAccounts = New MELRAREN.agxGroupBox()
        Me.cboAccountType = New GARDENIA.AECheckComboString()
        Me.cboAccountCategory = New GARDENIA.AECheckComboInteger()
        Me.optAccountAll = New System.Windows.Forms.RadioButton()
        Me.optAccountType = New System.Windows.Forms.RadioButton()
        Me.optAccountCategory = New System.Windows.Forms.RadioButton()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAccounts.SuspendLayout()
        CType(Me.cboAccountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAccountCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkActive
        '
        Me.chkActive.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkActive.Location = New System.Drawing.Point(10, 131)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkActive.Properties.Appearance.Options.UseFont = True
        Me.chkActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkActive.Properties.AutoWidth = True
        Me.chkActive.Properties.Caption = "Active only"
        Me.chkActive.Properties.FullFocusRect = True
        Me.chkActive.Size = New System.Drawing.Size(75, 19)
        Me.chkActive.TabIndex = 1
        '
        'grpAccounts
        '
        Me.grpAccounts.agxText = "!!Account"
        Me.grpAccounts.Controls.Add(Me.cboAccountType)
        Me.grpAccounts.Controls.Add(Me.cboAccountCategory)
        Me.grpAccounts.Controls.Add(Me.optAccountAll)
        Me.grpAccounts.Controls.Add(Me.optAccountType)
        Me.grpAccounts.Controls.Add(Me.optAccountCategory)
        Me.grpAccounts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpAccounts.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpAccounts.Location = New System.Drawing.Point(12, 12)
        Me.grpAccounts.Name = "grpAccounts"
        Me.grpAccounts.Size = New System.Drawing.Size(469, 110)
        Me.grpAccounts.TabIndex = 0
        Me.grpAccounts.TabStop = False
        Me.grpAccounts.Text = "!!Account"
        '
        'cboAccountType
        '
        Me.cboAccountType.EditValue = ""
        Me.cboAccountType.Location = New System.Drawing.Point(125, 76)
        Me.cboAccountType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboAccountType.Name = "cboAccountType"
        Me.cboAccountType.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.cboAccountType.Properties.Appearance.Options.UseFont = True
        Me.cboAccountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccountType.Size = New System.Drawing.Size(327, 20)
        Me.cboAccountType.TabIndex = 4
        '
        'cboAccountCategory
        '
        Me.cboAccountCategory.EditValue = ""
        Me.cboAccountCategory.Location = New System.Drawing.Point(125, 50)
        Me.cboAccountCategory.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboAccountCategory.Name = "cboAccountCategory"
        Me.cboAccountCategory.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.cboAccountCategory.Properties.Appearance.Options.UseFont = True
        Me.cboAccountCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccountCategory.Size = New System.Drawing.Size(327, 20)
        Me.cboAccountCategory.TabIndex = 3
        '
        'optAccountAll
        '
        Me.optAccountAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccountAll.Location = New System.Drawing.Point(16, 22)
        Me.optAccountAll.Name = "optAccountAll"
        Me.optAccountAll.Size = New System.Drawing.Size(126, 20)
        Me.optAccountAll.TabIndex = 0
        Me.optAccountAll.Text = "All"
        '
        'optAccountType
        '
        Me.optAccountType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccountType.Location = New System.Drawing.Point(16, 76)
        Me.optAccountType.Name = "optAccountType"
        Me.optAccountType.Size = New System.Drawing.Size(126, 20)
        Me.optAccountType.TabIndex = 2
        Me.optAccountType.Text = "Type"
        '
        'optAccountCategory
        '
        Me.optAccountCategory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccountCategory.Location = New System.Drawing.Point(16, 49)
        Me.optAccountCategory.Name = "optAccountCategory"
        Me.optAccountCategory.Size = New System.Drawing.Size(126, 20)
        Me.optAccountCategory.TabIndex = 1
        Me.optAccountCategory.Text = "Category"
        '
        'frmChartOfAccountsRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(494, 158)
        Me.Controls.Add(Me.grpAccounts)
        Me.Controls.Add(Me.chkActive)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChartOfAccountsRptDlg"
        Me.Text = "Chart Of Accounts Report Setup"
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAccounts.ResumeLayout(False)
        CType(Me.cboAccountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAccountCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkActive As GARDENIA.AECheckEdit
    Friend WithEvents grpAccounts As MELRAREN.agxGroupBox
    Friend WithEvents optAccountAll As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountType As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountCategory As System.Windows.Forms.RadioButton
    Friend WithEvents cboAccountCategory As GARDENIA.AECheckComboInteger
    Friend WithEvents cboAccountType As GARDENIA.AECheckComboString
End Class
