<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEarningsDeductionsRptDlg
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

    Friend WithEvents agxDateRange As MELRAREN.agxDateRange
    Friend WithEvents cboName As GARDENIA.AEDropDownString
    Friend WithEvents cboEmployeeNumber As GARDENIA.AEDropDownString
    Friend WithEvents cboTag As GARDENIA.AEDropDownString
    Friend WithEvents optPayPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents optDate As System.Windows.Forms.RadioButton
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents optName As System.Windows.Forms.RadioButton
    Friend WithEvents optEmployeeNumber As System.Windows.Forms.RadioButton
    Friend WithEvents optTag As System.Windows.Forms.RadioButton
    Friend WithEvents optDetail As System.Windows.Forms.RadioButton
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton
    Friend WithEvents optAllEmployees As System.Windows.Forms.RadioButton
    Friend WithEvents chkActive As GARDENIA.AECheckEdit
    Friend WithEvents chkLeave As GARDENIA.AECheckEdit
    Friend WithEvents chkTerminated As GARDENIA.AECheckEdit
    Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox
    Friend WithEvents grpEmployees As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEarningsDeductionsRptDlg))
        Me.grpEmployees = New System.Windows.Forms.GroupBox()
        Me.cboName = New GARDENIA.AEDropDownString()
        Me.cboEmployeeNumber = New GARDENIA.AEDropDownString()
        Me.cboTag = New GARDENIA.AEDropDownString()
        Me.optName = New System.Windows.Forms.RadioButton()
        Me.optEmployeeNumber = New System.Windows.Forms.RadioButton()
        Me.optTag = New System.Windows.Forms.RadioButton()
        Me.optAllEmployees = New System.Windows.Forms.RadioButton()
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.optDetail = New System.Windows.Forms.RadioButton()
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.grpStatus = New System.Windows.Forms.GroupBox()
        Me.chkTerminated = New GARDENIA.AECheckEdit()
        Me.chkLeave = New GARDENIA.AECheckEdit()
        Me.chkActive = New GARDENIA.AECheckEdit()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.agxDateRange = New MELRAREN.agxDateRange()
        Me.optDate = New System.Windows.Forms.RadioButton()
        Me.optPayPeriod = New System.Windows.Forms.RadioButton()
        Me.grpEmployees.SuspendLayout()
        CType(Me.cboName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEmployeeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportType.SuspendLayout()
        Me.grpStatus.SuspendLayout()
        CType(Me.chkTerminated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLeave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpEmployees
        '
        Me.grpEmployees.Controls.Add(Me.cboName)
        Me.grpEmployees.Controls.Add(Me.cboEmployeeNumber)
        Me.grpEmployees.Controls.Add(Me.cboTag)
        Me.grpEmployees.Controls.Add(Me.optName)
        Me.grpEmployees.Controls.Add(Me.optEmployeeNumber)
        Me.grpEmployees.Controls.Add(Me.optTag)
        Me.grpEmployees.Controls.Add(Me.optAllEmployees)
        Me.grpEmployees.Location = New System.Drawing.Point(8, 112)
        Me.grpEmployees.Name = "grpEmployees"
        Me.grpEmployees.Size = New System.Drawing.Size(378, 119)
        Me.grpEmployees.TabIndex = 10
        Me.grpEmployees.TabStop = False
        Me.grpEmployees.Text = "Employee"
        '
        'cboName
        '
        Me.cboName.Location = New System.Drawing.Point(163, 89)
        Me.cboName.Name = "cboName"
        Me.cboName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboName.Size = New System.Drawing.Size(207, 20)
        Me.cboName.TabIndex = 17
        '
        'cboEmployeeNumber
        '
        Me.cboEmployeeNumber.Location = New System.Drawing.Point(163, 67)
        Me.cboEmployeeNumber.Name = "cboEmployeeNumber"
        Me.cboEmployeeNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEmployeeNumber.Size = New System.Drawing.Size(207, 20)
        Me.cboEmployeeNumber.TabIndex = 15
        Me.cboEmployeeNumber.Visible = False
        '
        'cboTag
        '
        Me.cboTag.Location = New System.Drawing.Point(163, 45)
        Me.cboTag.Name = "cboTag"
        Me.cboTag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTag.Size = New System.Drawing.Size(207, 20)
        Me.cboTag.TabIndex = 13
        Me.cboTag.Visible = False
        '
        'optName
        '
        Me.optName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optName.Location = New System.Drawing.Point(16, 89)
        Me.optName.Name = "optName"
        Me.optName.Size = New System.Drawing.Size(144, 22)
        Me.optName.TabIndex = 16
        Me.optName.Text = "Name"
        '
        'optEmployeeNumber
        '
        Me.optEmployeeNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optEmployeeNumber.Location = New System.Drawing.Point(16, 67)
        Me.optEmployeeNumber.Name = "optEmployeeNumber"
        Me.optEmployeeNumber.Size = New System.Drawing.Size(144, 22)
        Me.optEmployeeNumber.TabIndex = 14
        Me.optEmployeeNumber.Text = "Number"
        '
        'optTag
        '
        Me.optTag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optTag.Location = New System.Drawing.Point(16, 45)
        Me.optTag.Name = "optTag"
        Me.optTag.Size = New System.Drawing.Size(144, 22)
        Me.optTag.TabIndex = 12
        Me.optTag.Text = "Tag"
        '
        'optAllEmployees
        '
        Me.optAllEmployees.Checked = True
        Me.optAllEmployees.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAllEmployees.Location = New System.Drawing.Point(16, 22)
        Me.optAllEmployees.Name = "optAllEmployees"
        Me.optAllEmployees.Size = New System.Drawing.Size(144, 23)
        Me.optAllEmployees.TabIndex = 11
        Me.optAllEmployees.TabStop = True
        Me.optAllEmployees.Text = "All"
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.optDetail)
        Me.grpReportType.Controls.Add(Me.optSummary)
        Me.grpReportType.Location = New System.Drawing.Point(8, 8)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(151, 97)
        Me.grpReportType.TabIndex = 0
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Type"
        '
        'optDetail
        '
        Me.optDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDetail.Location = New System.Drawing.Point(16, 44)
        Me.optDetail.Name = "optDetail"
        Me.optDetail.Size = New System.Drawing.Size(96, 22)
        Me.optDetail.TabIndex = 2
        Me.optDetail.Text = "Detail"
        '
        'optSummary
        '
        Me.optSummary.Checked = True
        Me.optSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSummary.Location = New System.Drawing.Point(16, 21)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(96, 23)
        Me.optSummary.TabIndex = 1
        Me.optSummary.TabStop = True
        Me.optSummary.Text = "Summary"
        '
        'grpStatus
        '
        Me.grpStatus.Controls.Add(Me.chkTerminated)
        Me.grpStatus.Controls.Add(Me.chkLeave)
        Me.grpStatus.Controls.Add(Me.chkActive)
        Me.grpStatus.Location = New System.Drawing.Point(165, 8)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(151, 97)
        Me.grpStatus.TabIndex = 3
        Me.grpStatus.TabStop = False
        Me.grpStatus.Text = "Status"
        '
        'chkTerminated
        '
        Me.chkTerminated.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkTerminated.Location = New System.Drawing.Point(16, 67)
        Me.chkTerminated.Name = "chkTerminated"
        Me.chkTerminated.Properties.Appearance.Options.UseTextOptions = True
        Me.chkTerminated.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkTerminated.Properties.AutoWidth = True
        Me.chkTerminated.Properties.Caption = "Terminated"
        Me.chkTerminated.Properties.FullFocusRect = True
        Me.chkTerminated.Size = New System.Drawing.Size(76, 19)
        Me.chkTerminated.TabIndex = 6
        '
        'chkLeave
        '
        Me.chkLeave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkLeave.Location = New System.Drawing.Point(16, 45)
        Me.chkLeave.Name = "chkLeave"
        Me.chkLeave.Properties.Appearance.Options.UseTextOptions = True
        Me.chkLeave.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkLeave.Properties.AutoWidth = True
        Me.chkLeave.Properties.Caption = "Leave"
        Me.chkLeave.Properties.FullFocusRect = True
        Me.chkLeave.Size = New System.Drawing.Size(51, 19)
        Me.chkLeave.TabIndex = 5
        '
        'chkActive
        '
        Me.chkActive.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkActive.Location = New System.Drawing.Point(16, 22)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkActive.Properties.AutoWidth = True
        Me.chkActive.Properties.Caption = "Active"
        Me.chkActive.Properties.FullFocusRect = True
        Me.chkActive.Size = New System.Drawing.Size(52, 19)
        Me.chkActive.TabIndex = 4
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.agxDateRange)
        Me.grpDate.Controls.Add(Me.optDate)
        Me.grpDate.Controls.Add(Me.optPayPeriod)
        Me.grpDate.Location = New System.Drawing.Point(8, 239)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(378, 152)
        Me.grpDate.TabIndex = 18
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date"
        '
        'agxDateRange
        '
        Me.agxDateRange.Location = New System.Drawing.Point(13, 84)
        Me.agxDateRange.Name = "agxDateRange"
        Me.agxDateRange.Size = New System.Drawing.Size(308, 53)
        Me.agxDateRange.TabIndex = 25
        '
        'optDate
        '
        Me.optDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDate.Location = New System.Drawing.Point(13, 47)
        Me.optDate.Name = "optDate"
        Me.optDate.Size = New System.Drawing.Size(204, 22)
        Me.optDate.TabIndex = 22
        Me.optDate.Text = "Cheque date between"
        '
        'optPayPeriod
        '
        Me.optPayPeriod.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optPayPeriod.Location = New System.Drawing.Point(13, 19)
        Me.optPayPeriod.Name = "optPayPeriod"
        Me.optPayPeriod.Size = New System.Drawing.Size(256, 22)
        Me.optPayPeriod.TabIndex = 20
        Me.optPayPeriod.Text = "Pay period end date between"
        '
        'frmEarningsDeductionsRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(395, 405)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.grpStatus)
        Me.Controls.Add(Me.grpReportType)
        Me.Controls.Add(Me.grpEmployees)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEarningsDeductionsRptDlg"
        Me.Text = "Earnings & Deductions Report Setup"
        Me.grpEmployees.ResumeLayout(False)
        CType(Me.cboName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEmployeeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportType.ResumeLayout(False)
        Me.grpStatus.ResumeLayout(False)
        Me.grpStatus.PerformLayout()
        CType(Me.chkTerminated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLeave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
