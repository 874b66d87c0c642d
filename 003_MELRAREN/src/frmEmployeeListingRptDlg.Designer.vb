<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeeListingRptDlg
    Inherits agxReportForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblEmployeeHeader As agxSectionHeaderLabel
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents cboTag As GARDENIA.AEDropDownString
    Friend WithEvents chkTerminated As GARDENIA.AECheckEdit
    Friend WithEvents chkLeave As GARDENIA.AECheckEdit
    Friend WithEvents chkActive As GARDENIA.AECheckEdit
    Friend WithEvents optDetail As System.Windows.Forms.RadioButton
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton
    Friend WithEvents grpTag As System.Windows.Forms.GroupBox
    Friend WithEvents grpEmployeePayStatus As System.Windows.Forms.GroupBox
    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeListingRptDlg))
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.optDetail = New System.Windows.Forms.RadioButton()
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.grpEmployeePayStatus = New System.Windows.Forms.GroupBox()
        Me.chkTerminated = New GARDENIA.AECheckEdit()
        Me.chkLeave = New GARDENIA.AECheckEdit()
        Me.chkActive = New GARDENIA.AECheckEdit()
        Me.grpTag = New System.Windows.Forms.GroupBox()
        Me.cboTag = New GARDENIA.AEDropDownString()
        Me.btnSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.flxMain = New agxFlexGrid()
        Me.lblEmployeeHeader = New agxSectionHeaderLabel()
        Me.grpReportType.SuspendLayout()
        Me.grpEmployeePayStatus.SuspendLayout()
        CType(Me.chkTerminated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLeave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTag.SuspendLayout()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.optDetail)
        Me.grpReportType.Controls.Add(Me.optSummary)
        Me.grpReportType.Location = New System.Drawing.Point(8, 8)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(192, 93)
        Me.grpReportType.TabIndex = 11
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Type"
        '
        'optDetail
        '
        Me.optDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDetail.Location = New System.Drawing.Point(16, 45)
        Me.optDetail.Name = "optDetail"
        Me.optDetail.Size = New System.Drawing.Size(104, 22)
        Me.optDetail.TabIndex = 1
        Me.optDetail.Text = "Detail"
        '
        'optSummary
        '
        Me.optSummary.Checked = True
        Me.optSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSummary.Location = New System.Drawing.Point(16, 22)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(104, 23)
        Me.optSummary.TabIndex = 0
        Me.optSummary.TabStop = True
        Me.optSummary.Text = "Summary"
        '
        'grpEmployeePayStatus
        '
        Me.grpEmployeePayStatus.Controls.Add(Me.chkTerminated)
        Me.grpEmployeePayStatus.Controls.Add(Me.chkLeave)
        Me.grpEmployeePayStatus.Controls.Add(Me.chkActive)
        Me.grpEmployeePayStatus.Location = New System.Drawing.Point(206, 8)
        Me.grpEmployeePayStatus.Name = "grpEmployeePayStatus"
        Me.grpEmployeePayStatus.Size = New System.Drawing.Size(194, 93)
        Me.grpEmployeePayStatus.TabIndex = 12
        Me.grpEmployeePayStatus.TabStop = False
        Me.grpEmployeePayStatus.Text = "!!Pay Status"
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
        Me.chkTerminated.TabIndex = 2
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
        Me.chkLeave.TabIndex = 1
        '
        'chkActive
        '
        Me.chkActive.AEValue = True
        Me.chkActive.EditValue = True
        Me.chkActive.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkActive.Location = New System.Drawing.Point(16, 22)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkActive.Properties.AutoWidth = True
        Me.chkActive.Properties.Caption = "Active"
        Me.chkActive.Properties.FullFocusRect = True
        Me.chkActive.Size = New System.Drawing.Size(52, 19)
        Me.chkActive.TabIndex = 0
        '
        'grpTag
        '
        Me.grpTag.Controls.Add(Me.cboTag)
        Me.grpTag.Location = New System.Drawing.Point(406, 8)
        Me.grpTag.Name = "grpTag"
        Me.grpTag.Size = New System.Drawing.Size(192, 93)
        Me.grpTag.TabIndex = 13
        Me.grpTag.TabStop = False
        Me.grpTag.Text = "!!Tag"
        '
        'cboTag
        '
        Me.cboTag.Location = New System.Drawing.Point(6, 22)
        Me.cboTag.Name = "cboTag"
        Me.cboTag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTag.Size = New System.Drawing.Size(180, 20)
        Me.cboTag.TabIndex = 14
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.Appearance.Options.UseForeColor = True
        Me.btnSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnSelectAll.Location = New System.Drawing.Point(10, 118)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnSelectAll.TabIndex = 33
        Me.btnSelectAll.Text = "&All   "
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxMain.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(8, 139)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 19
        Me.flxMain.Size = New System.Drawing.Size(590, 306)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 32
        '
        'lblEmployeeHeader
        '
        Me.lblEmployeeHeader.agxText = "Employees"
        Me.lblEmployeeHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEmployeeHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmployeeHeader.Location = New System.Drawing.Point(8, 116)
        Me.lblEmployeeHeader.Name = "lblEmployeeHeader"
        Me.lblEmployeeHeader.Size = New System.Drawing.Size(590, 24)
        Me.lblEmployeeHeader.TabIndex = 34
        Me.lblEmployeeHeader.Text = "Employees"
        Me.lblEmployeeHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEmployeeListingRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(604, 483)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.grpEmployeePayStatus)
        Me.Controls.Add(Me.lblEmployeeHeader)
        Me.Controls.Add(Me.grpTag)
        Me.Controls.Add(Me.grpReportType)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEmployeeListingRptDlg"
        Me.Text = "Employee Profile Report Setup"
        Me.grpReportType.ResumeLayout(False)
        Me.grpEmployeePayStatus.ResumeLayout(False)
        Me.grpEmployeePayStatus.PerformLayout()
        CType(Me.chkTerminated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLeave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTag.ResumeLayout(False)
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
