<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXTransactionHistory
    Inherits MELRAREN.frmBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXTransactionHistory))
        Me.cflxMain = New MELRAREN.agxFlexGrid()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnView = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        Me.btnReverse = New GARDENIA.AEButton()
        Me.btnReport = New GARDENIA.AEButton()
        Me.cboLimit = New GARDENIA.AEDropDownInteger()
        Me.ctxtTransNoMax = New C1.Win.C1Input.C1NumericEdit()
        Me.ctxtTransNoMin = New C1.Win.C1Input.C1NumericEdit()
        Me.btnQuickEdit = New GARDENIA.AEButton()
        Me.flwDates = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblFrom = New MELRAREN.agxLabel()
        Me.txtMinDate = New GARDENIA.AEDateEdit()
        Me.lblTo = New MELRAREN.agxLabel()
        Me.txtMaxDate = New GARDENIA.AEDateEdit()
        Me.flwAudit = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblFrom2 = New MELRAREN.agxLabel()
        Me.lblTo2 = New MELRAREN.agxLabel()
        Me.flwLimit = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblLimitTo = New MELRAREN.agxLabel()
        Me.lblType = New MELRAREN.agxLabel()
        Me.txtFilter = New GARDENIA.AEFilterBox()
        Me.lblFilter = New GARDENIA.AELabel()
        Me.cboTransType = New GARDENIA.AEDropDownString()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTransNoMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTransNoMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwDates.SuspendLayout()
        CType(Me.txtMinDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwAudit.SuspendLayout()
        Me.flwLimit.SuspendLayout()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTransType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cflxMain
        '
        Me.cflxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(9, 75)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 19
        Me.cflxMain.Size = New System.Drawing.Size(737, 370)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 6
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(671, 461)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "&Cancel"
        '
        'btnView
        '
        Me.btnView.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnView.Appearance.Options.UseForeColor = True
        Me.btnView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnView.Location = New System.Drawing.Point(9, 461)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 7
        Me.btnView.Text = "&View"
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(90, 461)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(111, 23)
        Me.btnEdit.TabIndex = 8
        Me.btnEdit.Text = "&Full Edit..."
        '
        'btnReverse
        '
        Me.btnReverse.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReverse.Appearance.Options.UseForeColor = True
        Me.btnReverse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReverse.Location = New System.Drawing.Point(324, 461)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(104, 23)
        Me.btnReverse.TabIndex = 10
        Me.btnReverse.Text = "&Reverse..."
        '
        'btnReport
        '
        Me.btnReport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReport.Appearance.Options.UseForeColor = True
        Me.btnReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReport.Location = New System.Drawing.Point(434, 461)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(128, 23)
        Me.btnReport.TabIndex = 11
        Me.btnReport.Text = "&Print Preview"
        '
        'cboLimit
        '
        Me.cboLimit.Location = New System.Drawing.Point(57, 4)
        Me.cboLimit.Margin = New System.Windows.Forms.Padding(4)
        Me.cboLimit.Name = "cboLimit"
        Me.cboLimit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboLimit.Size = New System.Drawing.Size(90, 20)
        Me.cboLimit.TabIndex = 1
        '
        'ctxtTransNoMax
        '
        Me.ctxtTransNoMax.Location = New System.Drawing.Point(186, 4)
        Me.ctxtTransNoMax.Margin = New System.Windows.Forms.Padding(4)
        Me.ctxtTransNoMax.Name = "ctxtTransNoMax"
        Me.ctxtTransNoMax.Size = New System.Drawing.Size(100, 20)
        Me.ctxtTransNoMax.TabIndex = 3
        Me.ctxtTransNoMax.Tag = Nothing
        '
        'ctxtTransNoMin
        '
        Me.ctxtTransNoMin.Location = New System.Drawing.Point(47, 4)
        Me.ctxtTransNoMin.Margin = New System.Windows.Forms.Padding(4)
        Me.ctxtTransNoMin.Name = "ctxtTransNoMin"
        Me.ctxtTransNoMin.Size = New System.Drawing.Size(100, 20)
        Me.ctxtTransNoMin.TabIndex = 1
        Me.ctxtTransNoMin.Tag = Nothing
        '
        'btnQuickEdit
        '
        Me.btnQuickEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnQuickEdit.Appearance.Options.UseForeColor = True
        Me.btnQuickEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnQuickEdit.Location = New System.Drawing.Point(207, 461)
        Me.btnQuickEdit.Name = "btnQuickEdit"
        Me.btnQuickEdit.Size = New System.Drawing.Size(111, 23)
        Me.btnQuickEdit.TabIndex = 9
        Me.btnQuickEdit.Text = "&Quick Edit..."
        '
        'flwDates
        '
        Me.flwDates.Controls.Add(Me.lblFrom)
        Me.flwDates.Controls.Add(Me.txtMinDate)
        Me.flwDates.Controls.Add(Me.lblTo)
        Me.flwDates.Controls.Add(Me.txtMaxDate)
        Me.flwDates.Location = New System.Drawing.Point(281, 5)
        Me.flwDates.Name = "flwDates"
        Me.flwDates.Size = New System.Drawing.Size(465, 28)
        Me.flwDates.TabIndex = 1
        '
        'lblFrom
        '
        Me.lblFrom.agxAutoSize = True
        Me.lblFrom.agxText = "From:"
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFrom.Location = New System.Drawing.Point(4, 6)
        Me.lblFrom.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(35, 13)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From:"
        '
        'txtMinDate
        '
        Me.txtMinDate.AEHelpMessage = Nothing
        Me.txtMinDate.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtMinDate.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtMinDate.Location = New System.Drawing.Point(46, 4)
        Me.txtMinDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.txtMinDate.Name = "txtMinDate"
        Me.txtMinDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMinDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMinDate.Size = New System.Drawing.Size(100, 20)
        Me.txtMinDate.TabIndex = 3
        '
        'lblTo
        '
        Me.lblTo.agxAutoSize = True
        Me.lblTo.agxText = "To:"
        Me.lblTo.AutoSize = True
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblTo.Location = New System.Drawing.Point(153, 6)
        Me.lblTo.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(23, 13)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To:"
        '
        'txtMaxDate
        '
        Me.txtMaxDate.AEHelpMessage = Nothing
        Me.txtMaxDate.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtMaxDate.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtMaxDate.Location = New System.Drawing.Point(183, 4)
        Me.txtMaxDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.txtMaxDate.Name = "txtMaxDate"
        Me.txtMaxDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMaxDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMaxDate.Size = New System.Drawing.Size(100, 20)
        Me.txtMaxDate.TabIndex = 4
        '
        'flwAudit
        '
        Me.flwAudit.Controls.Add(Me.lblFrom2)
        Me.flwAudit.Controls.Add(Me.ctxtTransNoMin)
        Me.flwAudit.Controls.Add(Me.lblTo2)
        Me.flwAudit.Controls.Add(Me.ctxtTransNoMax)
        Me.flwAudit.Location = New System.Drawing.Point(281, 5)
        Me.flwAudit.Name = "flwAudit"
        Me.flwAudit.Size = New System.Drawing.Size(430, 28)
        Me.flwAudit.TabIndex = 1
        '
        'lblFrom2
        '
        Me.lblFrom2.agxAutoSize = True
        Me.lblFrom2.agxText = "From:"
        Me.lblFrom2.AutoSize = True
        Me.lblFrom2.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFrom2.Location = New System.Drawing.Point(4, 6)
        Me.lblFrom2.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblFrom2.Name = "lblFrom2"
        Me.lblFrom2.Size = New System.Drawing.Size(35, 13)
        Me.lblFrom2.TabIndex = 0
        Me.lblFrom2.Text = "From:"
        '
        'lblTo2
        '
        Me.lblTo2.agxAutoSize = True
        Me.lblTo2.agxText = "To:"
        Me.lblTo2.AutoSize = True
        Me.lblTo2.BackColor = System.Drawing.Color.Transparent
        Me.lblTo2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblTo2.Location = New System.Drawing.Point(155, 6)
        Me.lblTo2.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblTo2.Name = "lblTo2"
        Me.lblTo2.Size = New System.Drawing.Size(23, 13)
        Me.lblTo2.TabIndex = 2
        Me.lblTo2.Text = "To:"
        '
        'flwLimit
        '
        Me.flwLimit.Controls.Add(Me.lblLimitTo)
        Me.flwLimit.Controls.Add(Me.cboLimit)
        Me.flwLimit.Location = New System.Drawing.Point(281, 5)
        Me.flwLimit.Name = "flwLimit"
        Me.flwLimit.Size = New System.Drawing.Size(430, 28)
        Me.flwLimit.TabIndex = 1
        '
        'lblLimitTo
        '
        Me.lblLimitTo.agxAutoSize = True
        Me.lblLimitTo.agxText = "Limit to:"
        Me.lblLimitTo.AutoSize = True
        Me.lblLimitTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLimitTo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLimitTo.Location = New System.Drawing.Point(4, 6)
        Me.lblLimitTo.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblLimitTo.Name = "lblLimitTo"
        Me.lblLimitTo.Size = New System.Drawing.Size(45, 13)
        Me.lblLimitTo.TabIndex = 0
        Me.lblLimitTo.Text = "Limit to:"
        '
        'lblType
        '
        Me.lblType.agxAutoSize = True
        Me.lblType.agxText = "Type:"
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblType.Location = New System.Drawing.Point(7, 12)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(35, 13)
        Me.lblType.TabIndex = 226
        Me.lblType.Text = "Type:"
        '
        'txtFilter
        '
        Me.txtFilter.AEValue = ""
        Me.txtFilter.EditValue = ""
        Me.txtFilter.Location = New System.Drawing.Point(82, 42)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilter.Size = New System.Drawing.Size(193, 20)
        Me.txtFilter.TabIndex = 2
        '
        'lblFilter
        '
        Me.lblFilter.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Appearance.BorderColor = System.Drawing.Color.DarkGray
        Me.lblFilter.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFilter.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblFilter.Location = New System.Drawing.Point(10, 42)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(71, 20)
        Me.lblFilter.TabIndex = 236
        Me.lblFilter.Text = "Search:"
        '
        'cboTransType
        '
        Me.cboTransType.Location = New System.Drawing.Point(82, 9)
        Me.cboTransType.Name = "cboTransType"
        Me.cboTransType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTransType.Size = New System.Drawing.Size(193, 20)
        Me.cboTransType.TabIndex = 0
        '
        'frmGXTransactionHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(754, 492)
        Me.Controls.Add(Me.cboTransType)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.btnQuickEdit)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.btnReverse)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.flwDates)
        Me.Controls.Add(Me.flwLimit)
        Me.Controls.Add(Me.flwAudit)
        Me.Name = "frmGXTransactionHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Edit or Reverse Transaction"
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTransNoMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTransNoMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwDates.ResumeLayout(False)
        Me.flwDates.PerformLayout()
        CType(Me.txtMinDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwAudit.ResumeLayout(False)
        Me.flwAudit.PerformLayout()
        Me.flwLimit.ResumeLayout(False)
        Me.flwLimit.PerformLayout()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTransType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnView As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton
    Friend WithEvents btnReverse As GARDENIA.AEButton
    Friend WithEvents btnReport As GARDENIA.AEButton
    Friend WithEvents btnQuickEdit As GARDENIA.AEButton
    Friend WithEvents ctxtTransNoMin As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ctxtTransNoMax As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cboLimit As GARDENIA.AEDropDownInteger
    Friend WithEvents cflxMain As agxFlexGrid
    Private components As System.ComponentModel.IContainer
    Friend WithEvents flwDates As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblFrom As agxLabel
    Friend WithEvents lblTo As agxLabel
    Friend WithEvents flwAudit As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblFrom2 As agxLabel
    Friend WithEvents lblTo2 As agxLabel
    Friend WithEvents flwLimit As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblLimitTo As agxLabel
    Friend WithEvents lblType As agxLabel
    Friend WithEvents txtMinDate As GARDENIA.AEDateEdit
    Friend WithEvents txtMaxDate As GARDENIA.AEDateEdit
    Friend WithEvents txtFilter As GARDENIA.AEFilterBox
    Friend WithEvents lblFilter As GARDENIA.AELabel
    Friend WithEvents cboTransType As GARDENIA.AEDropDownString
End Class
