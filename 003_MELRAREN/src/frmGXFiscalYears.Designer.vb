<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXFiscalYears
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents lblEditYearEnd As agxLabel
    Friend WithEvents flxFiscalYears As agxFlexGrid
    Friend WithEvents btnApplyEdit As GARDENIA.AEButton
    Friend WithEvents grpCreateNewYear As agxGroupBox
    Friend WithEvents lblCreateNewYear As agxLabel
    Friend WithEvents grpEditYearEnd As agxGroupBox
    Friend WithEvents lblFiscalYearEnd As agxLabel
    Friend WithEvents grpCurrentFiscalYear As agxGroupBox
    Friend WithEvents lblCurrentFiscalYear As agxLabel
    Friend WithEvents cboCurrentFiscalYear As MELRAREN.AEDropDownFiscal
    Friend WithEvents AgxPanel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCurrentFiscalYearLabel As agxLabel
    Friend WithEvents lblFiscalYearsHeader As agxSectionHeaderLabel
    Friend WithEvents btnCreateNewYear As GARDENIA.AEButton
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXFiscalYears))
        Me.btnClose = New GARDENIA.AEButton()
        Me.AgxPanel1 = New System.Windows.Forms.Panel()
        Me.flxFiscalYears = New agxFlexGrid()
        Me.grpCurrentFiscalYear = New agxGroupBox()
        Me.lblCurrentFiscalYearLabel = New agxLabel()
        Me.lblCurrentFiscalYear = New agxLabel()
        Me.cboCurrentFiscalYear = New MELRAREN.AEDropDownFiscal()
        Me.grpEditYearEnd = New agxGroupBox()
        Me.txtFiscalYearEnd = New GARDENIA.AEDateEdit()
        Me.lblFiscalYearEnd = New agxLabel()
        Me.btnApplyEdit = New GARDENIA.AEButton()
        Me.lblEditYearEnd = New agxLabel()
        Me.grpCreateNewYear = New agxGroupBox()
        Me.lblCreateNewYear = New agxLabel()
        Me.btnCreateNewYear = New GARDENIA.AEButton()
        Me.lblFiscalYearsHeader = New agxSectionHeaderLabel()
        Me.AgxPanel1.SuspendLayout()
        CType(Me.flxFiscalYears, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCurrentFiscalYear.SuspendLayout()
        CType(Me.cboCurrentFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEditYearEnd.SuspendLayout()
        CType(Me.txtFiscalYearEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiscalYearEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCreateNewYear.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(640, 453)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "!!&Close"
        '
        'AgxPanel1
        '
        Me.AgxPanel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.AgxPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AgxPanel1.Controls.Add(Me.flxFiscalYears)
        Me.AgxPanel1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.AgxPanel1.Location = New System.Drawing.Point(10, 36)
        Me.AgxPanel1.Name = "AgxPanel1"
        Me.AgxPanel1.Size = New System.Drawing.Size(288, 396)
        Me.AgxPanel1.TabIndex = 138
        '
        'flxFiscalYears
        '
        Me.flxFiscalYears.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxFiscalYears.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxFiscalYears.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.flxFiscalYears.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxFiscalYears.Location = New System.Drawing.Point(0, 0)
        Me.flxFiscalYears.Name = "flxFiscalYears"
        Me.flxFiscalYears.Rows.DefaultSize = 19
        Me.flxFiscalYears.Size = New System.Drawing.Size(286, 394)
        Me.flxFiscalYears.StyleInfo = resources.GetString("flxFiscalYears.StyleInfo")
        Me.flxFiscalYears.TabIndex = 0
        '
        'grpCurrentFiscalYear
        '
        Me.grpCurrentFiscalYear.agxText = "!!Current Fiscal Year"
        Me.grpCurrentFiscalYear.Controls.Add(Me.lblCurrentFiscalYearLabel)
        Me.grpCurrentFiscalYear.Controls.Add(Me.lblCurrentFiscalYear)
        Me.grpCurrentFiscalYear.Controls.Add(Me.cboCurrentFiscalYear)
        Me.grpCurrentFiscalYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpCurrentFiscalYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpCurrentFiscalYear.Location = New System.Drawing.Point(312, 10)
        Me.grpCurrentFiscalYear.Name = "grpCurrentFiscalYear"
        Me.grpCurrentFiscalYear.Size = New System.Drawing.Size(400, 102)
        Me.grpCurrentFiscalYear.TabIndex = 0
        Me.grpCurrentFiscalYear.TabStop = False
        Me.grpCurrentFiscalYear.Text = "!!Current Fiscal Year"
        '
        'lblCurrentFiscalYearLabel
        '
        Me.lblCurrentFiscalYearLabel.agxText = "!!Current fiscal year:"
        Me.lblCurrentFiscalYearLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentFiscalYearLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentFiscalYearLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCurrentFiscalYearLabel.Location = New System.Drawing.Point(12, 67)
        Me.lblCurrentFiscalYearLabel.Name = "lblCurrentFiscalYearLabel"
        Me.lblCurrentFiscalYearLabel.Size = New System.Drawing.Size(162, 20)
        Me.lblCurrentFiscalYearLabel.TabIndex = 143
        Me.lblCurrentFiscalYearLabel.Text = "!!Current fiscal year:"
        Me.lblCurrentFiscalYearLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentFiscalYear
        '
        Me.lblCurrentFiscalYear.agxText = "!!Setting the current fiscal year helps the application set defaults for reporti" &
    "ng and other things. "
        Me.lblCurrentFiscalYear.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentFiscalYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCurrentFiscalYear.Location = New System.Drawing.Point(12, 24)
        Me.lblCurrentFiscalYear.Name = "lblCurrentFiscalYear"
        Me.lblCurrentFiscalYear.Size = New System.Drawing.Size(376, 36)
        Me.lblCurrentFiscalYear.TabIndex = 142
        Me.lblCurrentFiscalYear.Text = "!!Setting the current fiscal year helps the application set defaults for reporti" &
    "ng and other things. "
        '
        'cboCurrentFiscalYear
        '
        Me.cboCurrentFiscalYear.Location = New System.Drawing.Point(176, 67)
        Me.cboCurrentFiscalYear.Name = "cboCurrentFiscalYear"
        Me.cboCurrentFiscalYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCurrentFiscalYear.Size = New System.Drawing.Size(184, 20)
        Me.cboCurrentFiscalYear.TabIndex = 0
        '
        'grpEditYearEnd
        '
        Me.grpEditYearEnd.agxText = "!!Shorten Fiscal Year"
        Me.grpEditYearEnd.Controls.Add(Me.txtFiscalYearEnd)
        Me.grpEditYearEnd.Controls.Add(Me.lblFiscalYearEnd)
        Me.grpEditYearEnd.Controls.Add(Me.btnApplyEdit)
        Me.grpEditYearEnd.Controls.Add(Me.lblEditYearEnd)
        Me.grpEditYearEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpEditYearEnd.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpEditYearEnd.Location = New System.Drawing.Point(312, 272)
        Me.grpEditYearEnd.Name = "grpEditYearEnd"
        Me.grpEditYearEnd.Size = New System.Drawing.Size(400, 161)
        Me.grpEditYearEnd.TabIndex = 2
        Me.grpEditYearEnd.TabStop = False
        Me.grpEditYearEnd.Text = "!!Shorten Fiscal Year"
        '
        'txtFiscalYearEnd
        '
        Me.txtFiscalYearEnd.AEHelpMessage = Nothing
        Me.txtFiscalYearEnd.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtFiscalYearEnd.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtFiscalYearEnd.Location = New System.Drawing.Point(180, 88)
        Me.txtFiscalYearEnd.Name = "txtFiscalYearEnd"
        Me.txtFiscalYearEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFiscalYearEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFiscalYearEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtFiscalYearEnd.TabIndex = 137
        '
        'lblFiscalYearEnd
        '
        Me.lblFiscalYearEnd.agxText = "!!New year-end date:"
        Me.lblFiscalYearEnd.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFiscalYearEnd.BackColor = System.Drawing.Color.Transparent
        Me.lblFiscalYearEnd.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFiscalYearEnd.Location = New System.Drawing.Point(12, 87)
        Me.lblFiscalYearEnd.Name = "lblFiscalYearEnd"
        Me.lblFiscalYearEnd.Size = New System.Drawing.Size(162, 20)
        Me.lblFiscalYearEnd.TabIndex = 136
        Me.lblFiscalYearEnd.Text = "!!New year-end date:"
        Me.lblFiscalYearEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnApplyEdit
        '
        Me.btnApplyEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnApplyEdit.Appearance.Options.UseForeColor = True
        Me.btnApplyEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnApplyEdit.Location = New System.Drawing.Point(236, 130)
        Me.btnApplyEdit.Name = "btnApplyEdit"
        Me.btnApplyEdit.Size = New System.Drawing.Size(156, 23)
        Me.btnApplyEdit.TabIndex = 1
        Me.btnApplyEdit.Text = "!!&Shorten Fiscal Year"
        '
        'lblEditYearEnd
        '
        Me.lblEditYearEnd.agxText = resources.GetString("lblEditYearEnd.agxText")
        Me.lblEditYearEnd.BackColor = System.Drawing.Color.Transparent
        Me.lblEditYearEnd.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblEditYearEnd.Location = New System.Drawing.Point(12, 24)
        Me.lblEditYearEnd.Name = "lblEditYearEnd"
        Me.lblEditYearEnd.Size = New System.Drawing.Size(380, 60)
        Me.lblEditYearEnd.TabIndex = 135
        Me.lblEditYearEnd.Text = resources.GetString("lblEditYearEnd.Text")
        '
        'grpCreateNewYear
        '
        Me.grpCreateNewYear.agxText = "!!Create New Fiscal Year"
        Me.grpCreateNewYear.Controls.Add(Me.lblCreateNewYear)
        Me.grpCreateNewYear.Controls.Add(Me.btnCreateNewYear)
        Me.grpCreateNewYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpCreateNewYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpCreateNewYear.Location = New System.Drawing.Point(312, 128)
        Me.grpCreateNewYear.Name = "grpCreateNewYear"
        Me.grpCreateNewYear.Size = New System.Drawing.Size(400, 130)
        Me.grpCreateNewYear.TabIndex = 1
        Me.grpCreateNewYear.TabStop = False
        Me.grpCreateNewYear.Text = "!!Create New Fiscal Year"
        '
        'lblCreateNewYear
        '
        Me.lblCreateNewYear.agxText = resources.GetString("lblCreateNewYear.agxText")
        Me.lblCreateNewYear.BackColor = System.Drawing.Color.Transparent
        Me.lblCreateNewYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCreateNewYear.Location = New System.Drawing.Point(12, 24)
        Me.lblCreateNewYear.Name = "lblCreateNewYear"
        Me.lblCreateNewYear.Size = New System.Drawing.Size(380, 60)
        Me.lblCreateNewYear.TabIndex = 141
        Me.lblCreateNewYear.Text = resources.GetString("lblCreateNewYear.Text")
        '
        'btnCreateNewYear
        '
        Me.btnCreateNewYear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCreateNewYear.Appearance.Options.UseForeColor = True
        Me.btnCreateNewYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCreateNewYear.Location = New System.Drawing.Point(236, 99)
        Me.btnCreateNewYear.Name = "btnCreateNewYear"
        Me.btnCreateNewYear.Size = New System.Drawing.Size(157, 23)
        Me.btnCreateNewYear.TabIndex = 0
        Me.btnCreateNewYear.Text = "!!&Create Fiscal Year"
        '
        'lblFiscalYearsHeader
        '
        Me.lblFiscalYearsHeader.agxText = "!!FiscalYears"
        Me.lblFiscalYearsHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblFiscalYearsHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblFiscalYearsHeader.Location = New System.Drawing.Point(10, 13)
        Me.lblFiscalYearsHeader.Name = "lblFiscalYearsHeader"
        Me.lblFiscalYearsHeader.Size = New System.Drawing.Size(288, 24)
        Me.lblFiscalYearsHeader.TabIndex = 139
        Me.lblFiscalYearsHeader.Text = "!!FiscalYears"
        Me.lblFiscalYearsHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGXFiscalYears
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(722, 483)
        Me.Controls.Add(Me.AgxPanel1)
        Me.Controls.Add(Me.grpCurrentFiscalYear)
        Me.Controls.Add(Me.grpEditYearEnd)
        Me.Controls.Add(Me.grpCreateNewYear)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblFiscalYearsHeader)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGXFiscalYears"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Fiscal Years"
        Me.AgxPanel1.ResumeLayout(False)
        CType(Me.flxFiscalYears, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCurrentFiscalYear.ResumeLayout(False)
        CType(Me.cboCurrentFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEditYearEnd.ResumeLayout(False)
        CType(Me.txtFiscalYearEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiscalYearEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCreateNewYear.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFiscalYearEnd As GARDENIA.AEDateEdit
End Class
