<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmT2042RptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cboYear As AEDropDownFiscal
    
    Friend WithEvents grpDepreciation As System.Windows.Forms.GroupBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents grpYear As System.Windows.Forms.GroupBox
    Friend WithEvents optAccrual As System.Windows.Forms.RadioButton
    Friend WithEvents optCash As System.Windows.Forms.RadioButton
    Friend WithEvents grpAcctMethod As System.Windows.Forms.GroupBox
    Friend WithEvents optMaximum As System.Windows.Forms.RadioButton
    Friend WithEvents optUser As System.Windows.Forms.RadioButton
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmT2042RptDlg))
        Me.grpDepreciation = New System.Windows.Forms.GroupBox()
        Me.optUser = New System.Windows.Forms.RadioButton()
        Me.optMaximum = New System.Windows.Forms.RadioButton()
        Me.optNone = New System.Windows.Forms.RadioButton()
        Me.grpAcctMethod = New System.Windows.Forms.GroupBox()
        Me.optCash = New System.Windows.Forms.RadioButton()
        Me.optAccrual = New System.Windows.Forms.RadioButton()
        Me.grpYear = New System.Windows.Forms.GroupBox()
        Me.cboYear = New AEDropDownFiscal()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.grpDepreciation.SuspendLayout()
        Me.grpAcctMethod.SuspendLayout()
        Me.grpYear.SuspendLayout()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDepreciation
        '
        Me.grpDepreciation.Controls.Add(Me.optUser)
        Me.grpDepreciation.Controls.Add(Me.optMaximum)
        Me.grpDepreciation.Controls.Add(Me.optNone)
        Me.grpDepreciation.Location = New System.Drawing.Point(184, 12)
        Me.grpDepreciation.Name = "grpDepreciation"
        Me.grpDepreciation.Size = New System.Drawing.Size(208, 96)
        Me.grpDepreciation.TabIndex = 0
        Me.grpDepreciation.TabStop = False
        Me.grpDepreciation.Text = "Depreciation"
        '
        'optUser
        '
        Me.optUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optUser.Location = New System.Drawing.Point(16, 63)
        Me.optUser.Name = "optUser"
        Me.optUser.Size = New System.Drawing.Size(184, 17)
        Me.optUser.TabIndex = 2
        Me.optUser.Text = "User"
        '
        'optMaximum
        '
        Me.optMaximum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMaximum.Location = New System.Drawing.Point(16, 42)
        Me.optMaximum.Name = "optMaximum"
        Me.optMaximum.Size = New System.Drawing.Size(184, 19)
        Me.optMaximum.TabIndex = 1
        Me.optMaximum.Text = "Maximum"
        '
        'optNone
        '
        Me.optNone.Checked = True
        Me.optNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optNone.Location = New System.Drawing.Point(16, 21)
        Me.optNone.Name = "optNone"
        Me.optNone.Size = New System.Drawing.Size(184, 15)
        Me.optNone.TabIndex = 0
        Me.optNone.TabStop = True
        Me.optNone.Text = "None"
        '
        'grpAcctMethod
        '
        Me.grpAcctMethod.Controls.Add(Me.optCash)
        Me.grpAcctMethod.Controls.Add(Me.optAccrual)
        Me.grpAcctMethod.Location = New System.Drawing.Point(10, 12)
        Me.grpAcctMethod.Name = "grpAcctMethod"
        Me.grpAcctMethod.Size = New System.Drawing.Size(168, 96)
        Me.grpAcctMethod.TabIndex = 3
        Me.grpAcctMethod.TabStop = False
        Me.grpAcctMethod.Text = "Method"
        '
        'optCash
        '
        Me.optCash.Checked = True
        Me.optCash.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCash.Location = New System.Drawing.Point(16, 44)
        Me.optCash.Name = "optCash"
        Me.optCash.Size = New System.Drawing.Size(146, 17)
        Me.optCash.TabIndex = 1
        Me.optCash.TabStop = True
        Me.optCash.Text = "Cash"
        '
        'optAccrual
        '
        Me.optAccrual.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccrual.Location = New System.Drawing.Point(16, 21)
        Me.optAccrual.Name = "optAccrual"
        Me.optAccrual.Size = New System.Drawing.Size(146, 17)
        Me.optAccrual.TabIndex = 0
        Me.optAccrual.Text = "Accrual"
        '
        'grpYear
        '
        Me.grpYear.Controls.Add(Me.cboYear)
        Me.grpYear.Controls.Add(Me.lblYear)
        Me.grpYear.Location = New System.Drawing.Point(10, 113)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(304, 61)
        Me.grpYear.TabIndex = 8
        Me.grpYear.TabStop = False
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(119, 23)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(121, 20)
        Me.cboYear.TabIndex = 18
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(9, 27)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(81, 17)
        Me.lblYear.TabIndex = 17
        Me.lblYear.Text = "Year:"
        '
        'frmT2042RptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(402, 202)
        Me.Controls.Add(Me.grpYear)
        Me.Controls.Add(Me.grpAcctMethod)
        Me.Controls.Add(Me.grpDepreciation)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmT2042RptDlg"
        Me.Text = "T2042 Report Setup"
        Me.grpDepreciation.ResumeLayout(False)
        Me.grpAcctMethod.ResumeLayout(False)
        Me.grpYear.ResumeLayout(False)
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
