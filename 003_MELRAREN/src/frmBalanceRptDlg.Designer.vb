<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBalanceRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents optSingleYear As System.Windows.Forms.RadioButton
    Friend WithEvents optFiveYear As System.Windows.Forms.RadioButton
    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox
    Friend WithEvents grpDepreciation As System.Windows.Forms.GroupBox
    Friend WithEvents optUser As System.Windows.Forms.RadioButton
    Friend WithEvents optMaximum As System.Windows.Forms.RadioButton
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton
    Friend WithEvents optDetailed As System.Windows.Forms.RadioButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanceRptDlg))
        Me.optDetailed = New System.Windows.Forms.RadioButton()
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.grpDepreciation = New System.Windows.Forms.GroupBox()
        Me.optUser = New System.Windows.Forms.RadioButton()
        Me.optMaximum = New System.Windows.Forms.RadioButton()
        Me.optNone = New System.Windows.Forms.RadioButton()
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.txtAsAtDate = New GARDENIA.AEDateEdit()
        Me.optFiveYear = New System.Windows.Forms.RadioButton()
        Me.optSingleYear = New System.Windows.Forms.RadioButton()
        Me.grpDepreciation.SuspendLayout()
        Me.grpReportType.SuspendLayout()
        CType(Me.txtAsAtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAsAtDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optDetailed
        '
        Me.optDetailed.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDetailed.Location = New System.Drawing.Point(12, 35)
        Me.optDetailed.Name = "optDetailed"
        Me.optDetailed.Size = New System.Drawing.Size(400, 22)
        Me.optDetailed.TabIndex = 2
        Me.optDetailed.Text = "Detail - show detail in subaccounts"
        '
        'optSummary
        '
        Me.optSummary.Checked = True
        Me.optSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSummary.Location = New System.Drawing.Point(12, 9)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(400, 22)
        Me.optSummary.TabIndex = 1
        Me.optSummary.TabStop = True
        Me.optSummary.Text = "Summary - hide detail in subaccounts"
        '
        'grpDepreciation
        '
        Me.grpDepreciation.Controls.Add(Me.optUser)
        Me.grpDepreciation.Controls.Add(Me.optMaximum)
        Me.grpDepreciation.Controls.Add(Me.optNone)
        Me.grpDepreciation.Location = New System.Drawing.Point(8, 154)
        Me.grpDepreciation.Name = "grpDepreciation"
        Me.grpDepreciation.Size = New System.Drawing.Size(440, 102)
        Me.grpDepreciation.TabIndex = 9
        Me.grpDepreciation.TabStop = False
        Me.grpDepreciation.Text = "Depreciation"
        '
        'optUser
        '
        Me.optUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optUser.Location = New System.Drawing.Point(16, 67)
        Me.optUser.Name = "optUser"
        Me.optUser.Size = New System.Drawing.Size(376, 22)
        Me.optUser.TabIndex = 12
        Me.optUser.Text = "User"
        '
        'optMaximum
        '
        Me.optMaximum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMaximum.Location = New System.Drawing.Point(16, 45)
        Me.optMaximum.Name = "optMaximum"
        Me.optMaximum.Size = New System.Drawing.Size(376, 22)
        Me.optMaximum.TabIndex = 11
        Me.optMaximum.Text = "Maximum"
        '
        'optNone
        '
        Me.optNone.Checked = True
        Me.optNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optNone.Location = New System.Drawing.Point(16, 22)
        Me.optNone.Name = "optNone"
        Me.optNone.Size = New System.Drawing.Size(376, 23)
        Me.optNone.TabIndex = 10
        Me.optNone.TabStop = True
        Me.optNone.Text = "None"
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.txtAsAtDate)
        Me.grpReportType.Controls.Add(Me.optFiveYear)
        Me.grpReportType.Controls.Add(Me.optSingleYear)
        Me.grpReportType.Location = New System.Drawing.Point(8, 66)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(440, 82)
        Me.grpReportType.TabIndex = 3
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Style"
        '
        'txtAsAtDate
        '
        Me.txtAsAtDate.AEHelpMessage = Nothing
        Me.txtAsAtDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtAsAtDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtAsAtDate.Location = New System.Drawing.Point(252, 25)
        Me.txtAsAtDate.Name = "txtAsAtDate"
        Me.txtAsAtDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAsAtDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAsAtDate.Size = New System.Drawing.Size(100, 20)
        Me.txtAsAtDate.TabIndex = 7
        '
        'optFiveYear
        '
        Me.optFiveYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optFiveYear.Location = New System.Drawing.Point(16, 49)
        Me.optFiveYear.Name = "optFiveYear"
        Me.optFiveYear.Size = New System.Drawing.Size(360, 22)
        Me.optFiveYear.TabIndex = 5
        Me.optFiveYear.Text = "Five-year comparison of year-end balances"
        '
        'optSingleYear
        '
        Me.optSingleYear.Checked = True
        Me.optSingleYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSingleYear.Location = New System.Drawing.Point(16, 23)
        Me.optSingleYear.Name = "optSingleYear"
        Me.optSingleYear.Size = New System.Drawing.Size(230, 23)
        Me.optSingleYear.TabIndex = 4
        Me.optSingleYear.TabStop = True
        Me.optSingleYear.Text = "Show acount balances as at the end of:"
        '
        'frmBalanceRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(462, 264)
        Me.Controls.Add(Me.grpReportType)
        Me.Controls.Add(Me.grpDepreciation)
        Me.Controls.Add(Me.optDetailed)
        Me.Controls.Add(Me.optSummary)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBalanceRptDlg"
        Me.Text = "Balance Sheet Report Setup"
        Me.grpDepreciation.ResumeLayout(False)
        Me.grpReportType.ResumeLayout(False)
        CType(Me.txtAsAtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAsAtDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtAsAtDate As GARDENIA.AEDateEdit
End Class
