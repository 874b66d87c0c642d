<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmEmployeeYearToDateRptDlg
    Inherits agxReportForm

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

    Friend WithEvents chkActive As GARDENIA.AECheckEdit
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cboYear As GARDENIA.AEDropDownInteger
    Friend WithEvents grpYear As System.Windows.Forms.GroupBox
    Friend WithEvents chkLeave As GARDENIA.AECheckEdit
    Friend WithEvents chkTerminated As GARDENIA.AECheckEdit
    Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
    Friend WithEvents optAllEmployees As System.Windows.Forms.RadioButton
    Friend WithEvents optTag As System.Windows.Forms.RadioButton
    Friend WithEvents optEmployeeNumber As System.Windows.Forms.RadioButton
    Friend WithEvents optName As System.Windows.Forms.RadioButton
    Friend WithEvents cboTag As GARDENIA.AEDropDownString
    Friend WithEvents cboEmployeeNumber As GARDENIA.AEDropDownString
    Friend WithEvents cboName As GARDENIA.AEDropDownString
    Friend WithEvents grpEmployees As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeYearToDateRptDlg))
        Me.grpEmployees = New System.Windows.Forms.GroupBox()
        Me.cboName = New GARDENIA.AEDropDownString()
        Me.cboEmployeeNumber = New GARDENIA.AEDropDownString()
        Me.cboTag = New GARDENIA.AEDropDownString()
        Me.optName = New System.Windows.Forms.RadioButton()
        Me.optEmployeeNumber = New System.Windows.Forms.RadioButton()
        Me.optTag = New System.Windows.Forms.RadioButton()
        Me.optAllEmployees = New System.Windows.Forms.RadioButton()
        Me.grpStatus = New System.Windows.Forms.GroupBox()
        Me.chkTerminated = New GARDENIA.AECheckEdit()
        Me.chkLeave = New GARDENIA.AECheckEdit()
        Me.chkActive = New GARDENIA.AECheckEdit()
        Me.grpYear = New System.Windows.Forms.GroupBox()
        Me.cboYear = New GARDENIA.AEDropDownInteger()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.grpEmployees.SuspendLayout()
        CType(Me.cboName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEmployeeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStatus.SuspendLayout()
        CType(Me.chkTerminated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLeave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYear.SuspendLayout()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.grpEmployees.Size = New System.Drawing.Size(423, 119)
        Me.grpEmployees.TabIndex = 7
        Me.grpEmployees.TabStop = False
        Me.grpEmployees.Text = "Employee"
        '
        'cboName
        '
        Me.cboName.Location = New System.Drawing.Point(237, 90)
        Me.cboName.Name = "cboName"
        Me.cboName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboName.Size = New System.Drawing.Size(168, 20)
        Me.cboName.TabIndex = 14
        '
        'cboEmployeeNumber
        '
        Me.cboEmployeeNumber.Location = New System.Drawing.Point(237, 68)
        Me.cboEmployeeNumber.Name = "cboEmployeeNumber"
        Me.cboEmployeeNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEmployeeNumber.Size = New System.Drawing.Size(168, 20)
        Me.cboEmployeeNumber.TabIndex = 12
        Me.cboEmployeeNumber.Visible = False
        '
        'cboTag
        '
        Me.cboTag.Location = New System.Drawing.Point(237, 46)
        Me.cboTag.Name = "cboTag"
        Me.cboTag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTag.Size = New System.Drawing.Size(168, 20)
        Me.cboTag.TabIndex = 10
        Me.cboTag.Visible = False
        '
        'optName
        '
        Me.optName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optName.Location = New System.Drawing.Point(16, 89)
        Me.optName.Name = "optName"
        Me.optName.Size = New System.Drawing.Size(215, 22)
        Me.optName.TabIndex = 13
        Me.optName.Text = "Name"
        '
        'optEmployeeNumber
        '
        Me.optEmployeeNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optEmployeeNumber.Location = New System.Drawing.Point(16, 67)
        Me.optEmployeeNumber.Name = "optEmployeeNumber"
        Me.optEmployeeNumber.Size = New System.Drawing.Size(215, 22)
        Me.optEmployeeNumber.TabIndex = 11
        Me.optEmployeeNumber.Text = "Number"
        '
        'optTag
        '
        Me.optTag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optTag.Location = New System.Drawing.Point(16, 45)
        Me.optTag.Name = "optTag"
        Me.optTag.Size = New System.Drawing.Size(215, 22)
        Me.optTag.TabIndex = 9
        Me.optTag.Text = "Tag"
        '
        'optAllEmployees
        '
        Me.optAllEmployees.Checked = True
        Me.optAllEmployees.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAllEmployees.Location = New System.Drawing.Point(16, 22)
        Me.optAllEmployees.Name = "optAllEmployees"
        Me.optAllEmployees.Size = New System.Drawing.Size(164, 23)
        Me.optAllEmployees.TabIndex = 8
        Me.optAllEmployees.TabStop = True
        Me.optAllEmployees.Text = "All"
        '
        'grpStatus
        '
        Me.grpStatus.Controls.Add(Me.chkTerminated)
        Me.grpStatus.Controls.Add(Me.chkLeave)
        Me.grpStatus.Controls.Add(Me.chkActive)
        Me.grpStatus.Location = New System.Drawing.Point(8, 8)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(136, 97)
        Me.grpStatus.TabIndex = 0
        Me.grpStatus.TabStop = False
        Me.grpStatus.Text = "Status"
        '
        'chkTerminated
        '
        Me.chkTerminated.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkTerminated.Location = New System.Drawing.Point(16, 67)
        Me.chkTerminated.Name = "chkTerminated"
        Me.chkTerminated.Properties.Appearance.Options.UseTextOptions = True
        Me.chkTerminated.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkTerminated.Properties.AutoWidth = True
        Me.chkTerminated.Properties.Caption = "Terminated"
        Me.chkTerminated.Properties.FullFocusRect = True
        Me.chkTerminated.Size = New System.Drawing.Size(76, 19)
        Me.chkTerminated.TabIndex = 3
        '
        'chkLeave
        '
        Me.chkLeave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkLeave.Location = New System.Drawing.Point(16, 45)
        Me.chkLeave.Name = "chkLeave"
        Me.chkLeave.Properties.Appearance.Options.UseTextOptions = True
        Me.chkLeave.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkLeave.Properties.AutoWidth = True
        Me.chkLeave.Properties.Caption = "Leave"
        Me.chkLeave.Properties.FullFocusRect = True
        Me.chkLeave.Size = New System.Drawing.Size(51, 19)
        Me.chkLeave.TabIndex = 2
        '
        'chkActive
        '
        Me.chkActive.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkActive.Location = New System.Drawing.Point(16, 22)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkActive.Properties.AutoWidth = True
        Me.chkActive.Properties.Caption = "Active"
        Me.chkActive.Properties.FullFocusRect = True
        Me.chkActive.Size = New System.Drawing.Size(52, 19)
        Me.chkActive.TabIndex = 1
        '
        'grpYear
        '
        Me.grpYear.Controls.Add(Me.cboYear)
        Me.grpYear.Controls.Add(Me.lblYear)
        Me.grpYear.Location = New System.Drawing.Point(152, 8)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(277, 97)
        Me.grpYear.TabIndex = 4
        Me.grpYear.TabStop = False
        Me.grpYear.Text = "Year"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(57, 25)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(106, 20)
        Me.cboYear.TabIndex = 16
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(6, 28)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(81, 17)
        Me.lblYear.TabIndex = 17
        Me.lblYear.Text = "Year:"
        '
        'frmEmployeeYearToDateRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(441, 333)
        Me.Controls.Add(Me.grpYear)
        Me.Controls.Add(Me.grpStatus)
        Me.Controls.Add(Me.grpEmployees)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEmployeeYearToDateRptDlg"
        Me.Text = "Employee Year To Date Report Setup"
        Me.grpEmployees.ResumeLayout(False)
        CType(Me.cboName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEmployeeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStatus.ResumeLayout(False)
        CType(Me.chkTerminated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLeave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYear.ResumeLayout(False)
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
