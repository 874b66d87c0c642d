<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCCAScheduleRptDlg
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
    Friend WithEvents optMaximum As System.Windows.Forms.RadioButton
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents grpYear As System.Windows.Forms.GroupBox
    Friend WithEvents optUser As System.Windows.Forms.RadioButton
    Friend WithEvents grpDepreciation As System.Windows.Forms.GroupBox
    Friend WithEvents optStandard As System.Windows.Forms.RadioButton
    Friend WithEvents grpSchedule As System.Windows.Forms.GroupBox
    Friend WithEvents optCCA10 As System.Windows.Forms.RadioButton


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCCAScheduleRptDlg))
        Me.grpSchedule = New System.Windows.Forms.GroupBox()
        Me.optStandard = New System.Windows.Forms.RadioButton()
        Me.optCCA10 = New System.Windows.Forms.RadioButton()
        Me.grpDepreciation = New System.Windows.Forms.GroupBox()
        Me.optUser = New System.Windows.Forms.RadioButton()
        Me.optMaximum = New System.Windows.Forms.RadioButton()
        Me.grpYear = New System.Windows.Forms.GroupBox()
        Me.cboYear = New MELRAREN.AEDropDownFiscal()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.grpSchedule.SuspendLayout()
        Me.grpDepreciation.SuspendLayout()
        Me.grpYear.SuspendLayout()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSchedule
        '
        Me.grpSchedule.Controls.Add(Me.optStandard)
        Me.grpSchedule.Controls.Add(Me.optCCA10)
        Me.grpSchedule.Location = New System.Drawing.Point(8, 8)
        Me.grpSchedule.Name = "grpSchedule"
        Me.grpSchedule.Size = New System.Drawing.Size(376, 74)
        Me.grpSchedule.TabIndex = 5
        Me.grpSchedule.TabStop = False
        Me.grpSchedule.Text = "Class"
        '
        'optStandard
        '
        Me.optStandard.Checked = True
        Me.optStandard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optStandard.Location = New System.Drawing.Point(16, 22)
        Me.optStandard.Name = "optStandard"
        Me.optStandard.Size = New System.Drawing.Size(224, 23)
        Me.optStandard.TabIndex = 6
        Me.optStandard.TabStop = True
        Me.optStandard.Text = "Standard classes"
        '
        'optCCA10
        '
        Me.optCCA10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCCA10.Location = New System.Drawing.Point(16, 45)
        Me.optCCA10.Name = "optCCA10"
        Me.optCCA10.Size = New System.Drawing.Size(224, 22)
        Me.optCCA10.TabIndex = 5
        Me.optCCA10.Text = "Class 10.1"
        '
        'grpDepreciation
        '
        Me.grpDepreciation.Controls.Add(Me.optUser)
        Me.grpDepreciation.Controls.Add(Me.optMaximum)
        Me.grpDepreciation.Location = New System.Drawing.Point(8, 89)
        Me.grpDepreciation.Name = "grpDepreciation"
        Me.grpDepreciation.Size = New System.Drawing.Size(376, 74)
        Me.grpDepreciation.TabIndex = 6
        Me.grpDepreciation.TabStop = False
        Me.grpDepreciation.Text = "Depreciation"
        '
        'optUser
        '
        Me.optUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optUser.Location = New System.Drawing.Point(16, 45)
        Me.optUser.Name = "optUser"
        Me.optUser.Size = New System.Drawing.Size(224, 19)
        Me.optUser.TabIndex = 6
        Me.optUser.Text = "User"
        '
        'optMaximum
        '
        Me.optMaximum.Checked = True
        Me.optMaximum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMaximum.Location = New System.Drawing.Point(16, 22)
        Me.optMaximum.Name = "optMaximum"
        Me.optMaximum.Size = New System.Drawing.Size(224, 18)
        Me.optMaximum.TabIndex = 5
        Me.optMaximum.TabStop = True
        Me.optMaximum.Text = "Maximum"
        '
        'grpYear
        '
        Me.grpYear.Controls.Add(Me.cboYear)
        Me.grpYear.Controls.Add(Me.lblYear)
        Me.grpYear.Location = New System.Drawing.Point(8, 168)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(376, 61)
        Me.grpYear.TabIndex = 7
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
        'frmCCAScheduleRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(393, 339)
        Me.Controls.Add(Me.grpYear)
        Me.Controls.Add(Me.grpDepreciation)
        Me.Controls.Add(Me.grpSchedule)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCCAScheduleRptDlg"
        Me.Text = "Capital Cost Allowance Report Setup"
        Me.grpSchedule.ResumeLayout(False)
        Me.grpDepreciation.ResumeLayout(False)
        Me.grpYear.ResumeLayout(False)
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
