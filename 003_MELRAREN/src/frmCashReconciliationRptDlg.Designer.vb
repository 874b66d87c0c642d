<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashReconciliationRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AgxDateRange As MELRAREN.agxDateRange
    Friend WithEvents optRange As System.Windows.Forms.RadioButton
    Friend WithEvents optSingle As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents grpAccountRange As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Note: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashReconciliationRptDlg))
        Me.grpAccountRange = New System.Windows.Forms.GroupBox()
        Me.bizEndAccount = New MELRAREN.AEPickerLabelAccount()
        Me.bizStartAccount = New MELRAREN.AEPickerLabelAccount()
        Me.optRange = New System.Windows.Forms.RadioButton()
        Me.optSingle = New System.Windows.Forms.RadioButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.grpDateRange = New System.Windows.Forms.GroupBox()
        Me.AgxDateRange = New MELRAREN.agxDateRange()
        Me.lblEndAccount = New System.Windows.Forms.Label()
        Me.lblStartAccount = New System.Windows.Forms.Label()
        Me.grpAccountRange.SuspendLayout()
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDateRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAccountRange
        '
        Me.grpAccountRange.Controls.Add(Me.lblEndAccount)
        Me.grpAccountRange.Controls.Add(Me.lblStartAccount)
        Me.grpAccountRange.Controls.Add(Me.bizEndAccount)
        Me.grpAccountRange.Controls.Add(Me.bizStartAccount)
        Me.grpAccountRange.Controls.Add(Me.optRange)
        Me.grpAccountRange.Controls.Add(Me.optSingle)
        Me.grpAccountRange.Controls.Add(Me.optAll)
        Me.grpAccountRange.Location = New System.Drawing.Point(8, 8)
        Me.grpAccountRange.Name = "grpAccountRange"
        Me.grpAccountRange.Size = New System.Drawing.Size(533, 93)
        Me.grpAccountRange.TabIndex = 0
        Me.grpAccountRange.TabStop = False
        Me.grpAccountRange.Text = "Account"
        '
        'bizEndAccount
        '
        Me.bizEndAccount.AEValue = ""
        Me.bizEndAccount.Location = New System.Drawing.Point(278, 49)
        Me.bizEndAccount.Name = "bizEndAccount"
        Me.bizEndAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizEndAccount.TabIndex = 27
        '
        'bizStartAccount
        '
        Me.bizStartAccount.AEValue = ""
        Me.bizStartAccount.Location = New System.Drawing.Point(278, 22)
        Me.bizStartAccount.Name = "bizStartAccount"
        Me.bizStartAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizStartAccount.TabIndex = 26
        '
        'optRange
        '
        Me.optRange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optRange.Location = New System.Drawing.Point(16, 43)
        Me.optRange.Name = "optRange"
        Me.optRange.Size = New System.Drawing.Size(186, 22)
        Me.optRange.TabIndex = 3
        Me.optRange.Text = "Range"
        '
        'optSingle
        '
        Me.optSingle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSingle.Location = New System.Drawing.Point(16, 21)
        Me.optSingle.Name = "optSingle"
        Me.optSingle.Size = New System.Drawing.Size(186, 22)
        Me.optSingle.TabIndex = 0
        Me.optSingle.Text = "Single"
        '
        'optAll
        '
        Me.optAll.Checked = True
        Me.optAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAll.Location = New System.Drawing.Point(16, 64)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(186, 23)
        Me.optAll.TabIndex = 6
        Me.optAll.TabStop = True
        Me.optAll.Text = "All"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.AgxDateRange)
        Me.grpDateRange.Location = New System.Drawing.Point(8, 107)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(533, 102)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date"
        '
        'AgxDateRange
        '
        Me.AgxDateRange.Location = New System.Drawing.Point(16, 28)
        Me.AgxDateRange.Name = "AgxDateRange"
        Me.AgxDateRange.Size = New System.Drawing.Size(395, 58)
        Me.AgxDateRange.TabIndex = 0
        '
        'lblEndAccount
        '
        Me.lblEndAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEndAccount.Location = New System.Drawing.Point(215, 48)
        Me.lblEndAccount.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblEndAccount.Name = "lblEndAccount"
        Me.lblEndAccount.Size = New System.Drawing.Size(60, 20)
        Me.lblEndAccount.TabIndex = 29
        Me.lblEndAccount.Text = "To:"
        Me.lblEndAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStartAccount
        '
        Me.lblStartAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStartAccount.Location = New System.Drawing.Point(215, 21)
        Me.lblStartAccount.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblStartAccount.Name = "lblStartAccount"
        Me.lblStartAccount.Size = New System.Drawing.Size(60, 20)
        Me.lblStartAccount.TabIndex = 28
        Me.lblStartAccount.Text = "From:"
        Me.lblStartAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCashReconciliationRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(548, 217)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.grpAccountRange)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCashReconciliationRptDlg"
        Me.Text = "Cash Reconciliation Report Setup"
        Me.grpAccountRange.ResumeLayout(False)
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateRange.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizEndAccount As AEPickerLabelAccount
    Friend WithEvents bizStartAccount As AEPickerLabelAccount
    Friend WithEvents lblEndAccount As System.Windows.Forms.Label
    Friend WithEvents lblStartAccount As System.Windows.Forms.Label
End Class
