<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIncExpRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
 
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIncExpRptDlg))
        Me.grpAcctMethod = New System.Windows.Forms.GroupBox()
        Me.optCash = New System.Windows.Forms.RadioButton()
        Me.optAccrual = New System.Windows.Forms.RadioButton()
        Me.grpDateNew = New System.Windows.Forms.GroupBox()
        Me.AgxDateRange1 = New MELRAREN.agxDateRange()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.txtEndDate = New GARDENIA.AEDateEdit()
        Me.txtStartDate = New GARDENIA.AEDateEdit()
        Me.optQtr4 = New System.Windows.Forms.RadioButton()
        Me.optQtr3 = New System.Windows.Forms.RadioButton()
        Me.optQtr2 = New System.Windows.Forms.RadioButton()
        Me.optQtr1 = New System.Windows.Forms.RadioButton()
        Me.optAllPeriods = New System.Windows.Forms.RadioButton()
        Me.cflxMonths = New MELRAREN.agxFlexDateGridRange()
        Me.grpEntSplit = New System.Windows.Forms.Panel()
        Me.flxMain = New MELRAREN.agxFlexGrid()
        Me.btnSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblEnterpriseHeader = New MELRAREN.agxSectionHeaderLabel()
        Me.grpDepreciation = New System.Windows.Forms.GroupBox()
        Me.optUser = New System.Windows.Forms.RadioButton()
        Me.optMaximum = New System.Windows.Forms.RadioButton()
        Me.optNone = New System.Windows.Forms.RadioButton()
        Me.chkUseEnterprises = New GARDENIA.AECheckEdit()
        Me.cboReportStyle = New GARDENIA.AEDropDownInteger()
        Me.cboReportType = New GARDENIA.AEDropDownInteger()
        Me.AgxLabelAutoSize1 = New MELRAREN.agxLabelAutoSize()
        Me.lblReportStyle = New MELRAREN.agxLabel()
        Me.lblReportType = New MELRAREN.agxLabel()
        Me.grpAcctMethod.SuspendLayout()
        Me.grpDateNew.SuspendLayout()
        Me.grpDate.SuspendLayout()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxMonths, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEntSplit.SuspendLayout()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDepreciation.SuspendLayout()
        CType(Me.chkUseEnterprises.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReportStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReportType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAcctMethod
        '
        Me.grpAcctMethod.Controls.Add(Me.optCash)
        Me.grpAcctMethod.Controls.Add(Me.optAccrual)
        Me.grpAcctMethod.Location = New System.Drawing.Point(8, 129)
        Me.grpAcctMethod.Name = "grpAcctMethod"
        Me.grpAcctMethod.Size = New System.Drawing.Size(211, 90)
        Me.grpAcctMethod.TabIndex = 2
        Me.grpAcctMethod.TabStop = False
        Me.grpAcctMethod.Text = "Method"
        '
        'optCash
        '
        Me.optCash.Checked = True
        Me.optCash.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCash.Location = New System.Drawing.Point(9, 46)
        Me.optCash.Name = "optCash"
        Me.optCash.Size = New System.Drawing.Size(197, 22)
        Me.optCash.TabIndex = 1
        Me.optCash.TabStop = True
        Me.optCash.Text = "!!Cash"
        '
        'optAccrual
        '
        Me.optAccrual.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccrual.Location = New System.Drawing.Point(9, 23)
        Me.optAccrual.Name = "optAccrual"
        Me.optAccrual.Size = New System.Drawing.Size(197, 23)
        Me.optAccrual.TabIndex = 0
        Me.optAccrual.Text = "!!Accrual"
        '
        'grpDateNew
        '
        Me.grpDateNew.Controls.Add(Me.AgxDateRange1)
        Me.grpDateNew.Location = New System.Drawing.Point(228, 8)
        Me.grpDateNew.Margin = New System.Windows.Forms.Padding(0)
        Me.grpDateNew.Name = "grpDateNew"
        Me.grpDateNew.Size = New System.Drawing.Size(460, 113)
        Me.grpDateNew.TabIndex = 4
        Me.grpDateNew.TabStop = False
        Me.grpDateNew.Text = "Date"
        '
        'AgxDateRange1
        '
        Me.AgxDateRange1.Location = New System.Drawing.Point(8, 15)
        Me.AgxDateRange1.Name = "AgxDateRange1"
        Me.AgxDateRange1.Size = New System.Drawing.Size(308, 53)
        Me.AgxDateRange1.TabIndex = 0
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.txtEndDate)
        Me.grpDate.Controls.Add(Me.txtStartDate)
        Me.grpDate.Controls.Add(Me.optQtr4)
        Me.grpDate.Controls.Add(Me.optQtr3)
        Me.grpDate.Controls.Add(Me.optQtr2)
        Me.grpDate.Controls.Add(Me.optQtr1)
        Me.grpDate.Controls.Add(Me.optAllPeriods)
        Me.grpDate.Controls.Add(Me.cflxMonths)
        Me.grpDate.Location = New System.Drawing.Point(228, 8)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(460, 113)
        Me.grpDate.TabIndex = 4
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date"
        '
        'txtEndDate
        '
        Me.txtEndDate.AEHelpMessage = Nothing
        Me.txtEndDate.AEValue = New Date(CType(0, Long))
        Me.txtEndDate.EditValue = Nothing
        Me.txtEndDate.Location = New System.Drawing.Point(116, 78)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.txtEndDate.TabIndex = 7
        Me.txtEndDate.Visible = False
        '
        'txtStartDate
        '
        Me.txtStartDate.AEHelpMessage = Nothing
        Me.txtStartDate.AEValue = New Date(CType(0, Long))
        Me.txtStartDate.EditValue = Nothing
        Me.txtStartDate.Location = New System.Drawing.Point(9, 78)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Size = New System.Drawing.Size(100, 20)
        Me.txtStartDate.TabIndex = 6
        Me.txtStartDate.Visible = False
        '
        'optQtr4
        '
        Me.optQtr4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optQtr4.Location = New System.Drawing.Point(279, 17)
        Me.optQtr4.Name = "optQtr4"
        Me.optQtr4.Size = New System.Drawing.Size(90, 22)
        Me.optQtr4.TabIndex = 3
        Me.optQtr4.Text = "!!Quarter 4"
        '
        'optQtr3
        '
        Me.optQtr3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optQtr3.Location = New System.Drawing.Point(183, 16)
        Me.optQtr3.Name = "optQtr3"
        Me.optQtr3.Size = New System.Drawing.Size(90, 22)
        Me.optQtr3.TabIndex = 2
        Me.optQtr3.Text = "!!Quarter 3"
        '
        'optQtr2
        '
        Me.optQtr2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optQtr2.Location = New System.Drawing.Point(99, 17)
        Me.optQtr2.Name = "optQtr2"
        Me.optQtr2.Size = New System.Drawing.Size(90, 22)
        Me.optQtr2.TabIndex = 1
        Me.optQtr2.Text = "!!Quarter 2"
        '
        'optQtr1
        '
        Me.optQtr1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optQtr1.Location = New System.Drawing.Point(9, 17)
        Me.optQtr1.Name = "optQtr1"
        Me.optQtr1.Size = New System.Drawing.Size(90, 22)
        Me.optQtr1.TabIndex = 0
        Me.optQtr1.Text = "!!Quarter 1"
        '
        'optAllPeriods
        '
        Me.optAllPeriods.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAllPeriods.Location = New System.Drawing.Point(369, 17)
        Me.optAllPeriods.Name = "optAllPeriods"
        Me.optAllPeriods.Size = New System.Drawing.Size(85, 22)
        Me.optAllPeriods.TabIndex = 4
        Me.optAllPeriods.Text = "!!All"
        '
        'cflxMonths
        '
        Me.cflxMonths.AllowEditing = False
        Me.cflxMonths.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.cflxMonths.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.cflxMonths.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.cflxMonths.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.cflxMonths.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.cflxMonths.Location = New System.Drawing.Point(9, 47)
        Me.cflxMonths.Name = "cflxMonths"
        Me.cflxMonths.Rows.Count = 1
        Me.cflxMonths.Rows.DefaultSize = 19
        Me.cflxMonths.Rows.Fixed = 0
        Me.cflxMonths.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.CellRange
        Me.cflxMonths.Size = New System.Drawing.Size(408, 22)
        Me.cflxMonths.TabIndex = 5
        '
        'grpEntSplit
        '
        Me.grpEntSplit.Controls.Add(Me.flxMain)
        Me.grpEntSplit.Controls.Add(Me.btnSelectAll)
        Me.grpEntSplit.Controls.Add(Me.lblEnterpriseHeader)
        Me.grpEntSplit.Location = New System.Drawing.Point(228, 152)
        Me.grpEntSplit.Name = "grpEntSplit"
        Me.grpEntSplit.Size = New System.Drawing.Size(460, 213)
        Me.grpEntSplit.TabIndex = 38
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxMain.ColumnInfo = "10,1,0,0,0,85,Columns:"
        Me.flxMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxMain.Location = New System.Drawing.Point(0, 24)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 19
        Me.flxMain.Size = New System.Drawing.Size(460, 189)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 1
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.Appearance.Options.UseForeColor = True
        Me.btnSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnSelectAll.Location = New System.Drawing.Point(3, 1)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnSelectAll.TabIndex = 0
        Me.btnSelectAll.Text = "&All   "
        '
        'lblEnterpriseHeader
        '
        Me.lblEnterpriseHeader.agxText = "!!Enterprise Split"
        Me.lblEnterpriseHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEnterpriseHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEnterpriseHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEnterpriseHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblEnterpriseHeader.Name = "lblEnterpriseHeader"
        Me.lblEnterpriseHeader.Size = New System.Drawing.Size(460, 24)
        Me.lblEnterpriseHeader.TabIndex = 36
        Me.lblEnterpriseHeader.Text = "!!Enterprise Split"
        Me.lblEnterpriseHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpDepreciation
        '
        Me.grpDepreciation.Controls.Add(Me.optUser)
        Me.grpDepreciation.Controls.Add(Me.optMaximum)
        Me.grpDepreciation.Controls.Add(Me.optNone)
        Me.grpDepreciation.Location = New System.Drawing.Point(8, 226)
        Me.grpDepreciation.Name = "grpDepreciation"
        Me.grpDepreciation.Size = New System.Drawing.Size(211, 140)
        Me.grpDepreciation.TabIndex = 3
        Me.grpDepreciation.TabStop = False
        Me.grpDepreciation.Text = "Depreciation"
        '
        'optUser
        '
        Me.optUser.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.optUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optUser.Location = New System.Drawing.Point(9, 66)
        Me.optUser.Name = "optUser"
        Me.optUser.Size = New System.Drawing.Size(197, 22)
        Me.optUser.TabIndex = 2
        Me.optUser.Text = "User"
        Me.optUser.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'optMaximum
        '
        Me.optMaximum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMaximum.Location = New System.Drawing.Point(9, 43)
        Me.optMaximum.Name = "optMaximum"
        Me.optMaximum.Size = New System.Drawing.Size(197, 22)
        Me.optMaximum.TabIndex = 1
        Me.optMaximum.Text = "Maximum"
        '
        'optNone
        '
        Me.optNone.Checked = True
        Me.optNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optNone.Location = New System.Drawing.Point(9, 21)
        Me.optNone.Name = "optNone"
        Me.optNone.Size = New System.Drawing.Size(197, 23)
        Me.optNone.TabIndex = 0
        Me.optNone.TabStop = True
        Me.optNone.Text = "None"
        '
        'chkUseEnterprises
        '
        Me.chkUseEnterprises.Location = New System.Drawing.Point(228, 126)
        Me.chkUseEnterprises.Name = "chkUseEnterprises"
        Me.chkUseEnterprises.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkUseEnterprises.Properties.Appearance.Options.UseFont = True
        Me.chkUseEnterprises.Properties.Appearance.Options.UseTextOptions = True
        Me.chkUseEnterprises.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkUseEnterprises.Properties.AutoWidth = True
        Me.chkUseEnterprises.Properties.Caption = "Use enterprises"
        Me.chkUseEnterprises.Properties.FullFocusRect = True
        Me.chkUseEnterprises.Size = New System.Drawing.Size(97, 19)
        Me.chkUseEnterprises.TabIndex = 5
        '
        'cboReportStyle
        '
        Me.cboReportStyle.Location = New System.Drawing.Point(8, 80)
        Me.cboReportStyle.Name = "cboReportStyle"
        Me.cboReportStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReportStyle.Size = New System.Drawing.Size(211, 20)
        Me.cboReportStyle.TabIndex = 1
        '
        'cboReportType
        '
        Me.cboReportType.Location = New System.Drawing.Point(8, 28)
        Me.cboReportType.Name = "cboReportType"
        Me.cboReportType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReportType.Size = New System.Drawing.Size(211, 20)
        Me.cboReportType.TabIndex = 0
        '
        'AgxLabelAutoSize1
        '
        Me.AgxLabelAutoSize1.Location = New System.Drawing.Point(270, 384)
        Me.AgxLabelAutoSize1.Name = "AgxLabelAutoSize1"
        Me.AgxLabelAutoSize1.Size = New System.Drawing.Size(6, 0)
        Me.AgxLabelAutoSize1.TabIndex = 42
        Me.AgxLabelAutoSize1.Text = "AgxLabelAutoSize1"
        '
        'lblReportStyle
        '
        Me.lblReportStyle.agxAutoSize = True
        Me.lblReportStyle.agxText = "!!Report Style:"
        Me.lblReportStyle.AutoSize = True
        Me.lblReportStyle.BackColor = System.Drawing.Color.Transparent
        Me.lblReportStyle.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblReportStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReportStyle.Location = New System.Drawing.Point(8, 60)
        Me.lblReportStyle.Name = "lblReportStyle"
        Me.lblReportStyle.Size = New System.Drawing.Size(79, 13)
        Me.lblReportStyle.TabIndex = 41
        Me.lblReportStyle.Text = "!!Report Style:"
        '
        'lblReportType
        '
        Me.lblReportType.agxAutoSize = True
        Me.lblReportType.agxText = "!!Report Type:"
        Me.lblReportType.AutoSize = True
        Me.lblReportType.BackColor = System.Drawing.Color.Transparent
        Me.lblReportType.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblReportType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReportType.Location = New System.Drawing.Point(8, 8)
        Me.lblReportType.Name = "lblReportType"
        Me.lblReportType.Size = New System.Drawing.Size(79, 13)
        Me.lblReportType.TabIndex = 39
        Me.lblReportType.Text = "!!Report Type:"
        '
        'frmIncExpRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(699, 374)
        Me.Controls.Add(Me.AgxLabelAutoSize1)
        Me.Controls.Add(Me.chkUseEnterprises)
        Me.Controls.Add(Me.grpDepreciation)
        Me.Controls.Add(Me.cboReportStyle)
        Me.Controls.Add(Me.lblReportStyle)
        Me.Controls.Add(Me.cboReportType)
        Me.Controls.Add(Me.lblReportType)
        Me.Controls.Add(Me.grpEntSplit)
        Me.Controls.Add(Me.grpAcctMethod)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.grpDateNew)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmIncExpRptDlg"
        Me.Text = "Income and Expense Report Setup"
        Me.grpAcctMethod.ResumeLayout(False)
        Me.grpDateNew.ResumeLayout(False)
        Me.grpDate.ResumeLayout(False)
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxMonths, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEntSplit.ResumeLayout(False)
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDepreciation.ResumeLayout(False)
        CType(Me.chkUseEnterprises.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReportStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReportType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AgxDateRange1 As MELRAREN.agxDateRange
    Friend WithEvents lblEnterpriseHeader As MELRAREN.agxSectionHeaderLabel
    Friend WithEvents flxMain As MELRAREN.agxFlexGrid
    Friend WithEvents btnSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents cflxMonths As MELRAREN.agxFlexDateGridRange
    Friend WithEvents lblReportType As MELRAREN.agxLabel
    Friend WithEvents cboReportType As GARDENIA.AEDropDownInteger
    Friend WithEvents cboReportStyle As GARDENIA.AEDropDownInteger
    Friend WithEvents lblReportStyle As MELRAREN.agxLabel
    Friend WithEvents chkUseEnterprises As GARDENIA.AECheckEdit
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
    Friend WithEvents optMaximum As System.Windows.Forms.RadioButton
    Friend WithEvents optUser As System.Windows.Forms.RadioButton
    Friend WithEvents grpDepreciation As System.Windows.Forms.GroupBox
    Friend WithEvents grpEntSplit As System.Windows.Forms.Panel
    Friend WithEvents optQtr4 As System.Windows.Forms.RadioButton
    Friend WithEvents optQtr3 As System.Windows.Forms.RadioButton
    Friend WithEvents optQtr2 As System.Windows.Forms.RadioButton
    Friend WithEvents optQtr1 As System.Windows.Forms.RadioButton
    Friend WithEvents optAllPeriods As System.Windows.Forms.RadioButton
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents grpAcctMethod As System.Windows.Forms.GroupBox
    Friend WithEvents grpDateNew As System.Windows.Forms.GroupBox
    Friend WithEvents optCash As System.Windows.Forms.RadioButton
    Friend WithEvents optAccrual As System.Windows.Forms.RadioButton
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtEndDate As GARDENIA.AEDateEdit
    Friend WithEvents txtStartDate As GARDENIA.AEDateEdit
    Friend WithEvents AgxLabelAutoSize1 As agxLabelAutoSize
End Class
