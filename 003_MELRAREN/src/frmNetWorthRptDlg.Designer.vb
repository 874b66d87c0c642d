<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetWorthRptDlg
    Inherits MELRAREN.agxReportForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cboYear As MELRAREN.AEDropDownFiscal
    Friend WithEvents grpReportType As System.Windows.Forms.GroupBox
    Friend WithEvents optDetail As System.Windows.Forms.RadioButton
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton
    Friend WithEvents optChart5Year As System.Windows.Forms.RadioButton
    Friend WithEvents lblAsAtDateLabel As System.Windows.Forms.Label
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents optChartCurrentYear As System.Windows.Forms.RadioButton
    Friend WithEvents lnkUpdateFMV As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUpdateVals As System.Windows.Forms.Label
    Friend WithEvents lnkUpdateInventory As System.Windows.Forms.LinkLabel
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtEndDate As GARDENIA.AEDateEdit

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNetWorthRptDlg))
        Me.grpReportType = New System.Windows.Forms.GroupBox()
        Me.optChart5Year = New System.Windows.Forms.RadioButton()
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.optDetail = New System.Windows.Forms.RadioButton()
        Me.optChartCurrentYear = New System.Windows.Forms.RadioButton()
        Me.lnkUpdateInventory = New System.Windows.Forms.LinkLabel()
        Me.lblUpdateVals = New System.Windows.Forms.Label()
        Me.lnkUpdateFMV = New System.Windows.Forms.LinkLabel()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.txtEndDate = New GARDENIA.AEDateEdit()
        Me.lblAsAtDateLabel = New System.Windows.Forms.Label()
        Me.cboYear = New MELRAREN.AEDropDownFiscal()
        Me.grpReportType.SuspendLayout()
        Me.grpDate.SuspendLayout()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpReportType
        '
        Me.grpReportType.Controls.Add(Me.optChart5Year)
        Me.grpReportType.Controls.Add(Me.optSummary)
        Me.grpReportType.Controls.Add(Me.optDetail)
        Me.grpReportType.Controls.Add(Me.optChartCurrentYear)
        Me.grpReportType.Location = New System.Drawing.Point(8, 109)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(538, 175)
        Me.grpReportType.TabIndex = 0
        Me.grpReportType.TabStop = False
        Me.grpReportType.Text = "Type"
        '
        'optChart5Year
        '
        Me.optChart5Year.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optChart5Year.Location = New System.Drawing.Point(13, 133)
        Me.optChart5Year.Name = "optChart5Year"
        Me.optChart5Year.Size = New System.Drawing.Size(507, 32)
        Me.optChart5Year.TabIndex = 40
        Me.optChart5Year.Text = "Chart (five-year comparison) - display five-year comparison information on a graph"
        '
        'optSummary
        '
        Me.optSummary.Checked = True
        Me.optSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSummary.Location = New System.Drawing.Point(13, 19)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(507, 32)
        Me.optSummary.TabIndex = 0
        Me.optSummary.TabStop = True
        Me.optSummary.Text = "Summary - don't display subaccounts, only the total amounts"
        '
        'optDetail
        '
        Me.optDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDetail.Location = New System.Drawing.Point(13, 57)
        Me.optDetail.Name = "optDetail"
        Me.optDetail.Size = New System.Drawing.Size(507, 32)
        Me.optDetail.TabIndex = 1
        Me.optDetail.Text = "Detail - show all accounts, including the subaccount balances"
        '
        'optChartCurrentYear
        '
        Me.optChartCurrentYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optChartCurrentYear.Location = New System.Drawing.Point(13, 95)
        Me.optChartCurrentYear.Name = "optChartCurrentYear"
        Me.optChartCurrentYear.Size = New System.Drawing.Size(507, 32)
        Me.optChartCurrentYear.TabIndex = 2
        Me.optChartCurrentYear.Text = "Chart (current year) - display current year book value information on a graph"
        '
        'lnkUpdateInventory
        '
        Me.lnkUpdateInventory.Location = New System.Drawing.Point(5, 76)
        Me.lnkUpdateInventory.Name = "lnkUpdateInventory"
        Me.lnkUpdateInventory.Size = New System.Drawing.Size(541, 19)
        Me.lnkUpdateInventory.TabIndex = 17
        Me.lnkUpdateInventory.TabStop = True
        Me.lnkUpdateInventory.Text = "Update inventory values"
        '
        'lblUpdateVals
        '
        Me.lblUpdateVals.Location = New System.Drawing.Point(5, 9)
        Me.lblUpdateVals.Name = "lblUpdateVals"
        Me.lblUpdateVals.Size = New System.Drawing.Size(542, 39)
        Me.lblUpdateVals.TabIndex = 18
        Me.lblUpdateVals.Text = "Make sure that both your inventory values and the fair market value of your general/capital assets are accurate before generating the Net Worth Statement."
        '
        'lnkUpdateFMV
        '
        Me.lnkUpdateFMV.Location = New System.Drawing.Point(5, 47)
        Me.lnkUpdateFMV.Name = "lnkUpdateFMV"
        Me.lnkUpdateFMV.Size = New System.Drawing.Size(541, 19)
        Me.lnkUpdateFMV.TabIndex = 16
        Me.lnkUpdateFMV.TabStop = True
        Me.lnkUpdateFMV.Text = "Update the fair market value of general and capital assets"
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.txtEndDate)
        Me.grpDate.Controls.Add(Me.lblAsAtDateLabel)
        Me.grpDate.Controls.Add(Me.cboYear)
        Me.grpDate.Location = New System.Drawing.Point(8, 290)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(538, 59)
        Me.grpDate.TabIndex = 19
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date"
        '
        'txtEndDate
        '
        Me.txtEndDate.AEHelpMessage = Nothing
        Me.txtEndDate.AEValue = New Date(2015, 2, 3, 0, 0, 0, 0)
        Me.txtEndDate.EditValue = New Date(2015, 2, 3, 0, 0, 0, 0)
        Me.txtEndDate.Location = New System.Drawing.Point(242, 24)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.txtEndDate.TabIndex = 19
        '
        'lblAsAtDateLabel
        '
        Me.lblAsAtDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAsAtDateLabel.Location = New System.Drawing.Point(10, 25)
        Me.lblAsAtDateLabel.Name = "lblAsAtDateLabel"
        Me.lblAsAtDateLabel.Size = New System.Drawing.Size(216, 15)
        Me.lblAsAtDateLabel.TabIndex = 8
        Me.lblAsAtDateLabel.Text = "Show account balances as at the end of:"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(242, 23)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(100, 20)
        Me.cboYear.TabIndex = 19
        '
        'frmNetWorthRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(554, 358)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.lnkUpdateInventory)
        Me.Controls.Add(Me.lnkUpdateFMV)
        Me.Controls.Add(Me.grpReportType)
        Me.Controls.Add(Me.lblUpdateVals)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNetWorthRptDlg"
        Me.Text = "Net Worth Report Setup"
        Me.grpReportType.ResumeLayout(False)
        Me.grpDate.ResumeLayout(False)
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
