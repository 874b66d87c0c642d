<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedInventoryDetailRptDlg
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

    Friend WithEvents cflxAccounts As agxFlexGrid
    Friend WithEvents btnAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblHeader As agxSectionHeaderLabel
    Friend WithEvents agxDateRange As agxDateRange
    Friend WithEvents lblActivity As agxLabel
    Friend WithEvents cboStatus As GARDENIA.AEDropDownInteger
    Friend WithEvents grpDateRange As agxGroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedInventoryDetailRptDlg))
        Me.btnAll = New GARDENIA.AEButtonWithIconAndText()
        Me.agxDateRange = New agxDateRange()
        Me.lblHeader = New agxSectionHeaderLabel()
        Me.cflxAccounts = New agxFlexGrid()
        Me.grpDateRange = New agxGroupBox()
        Me.lblActivity = New agxLabel()
        Me.cboStatus = New GARDENIA.AEDropDownInteger()
        CType(Me.cflxAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDateRange.SuspendLayout()
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAll
        '
        Me.btnAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Appearance.Options.UseForeColor = True
        Me.btnAll.Image = My.Resources.Resources.imgCheck
        Me.btnAll.Location = New System.Drawing.Point(9, 47)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(50, 21)
        Me.btnAll.TabIndex = 1
        Me.btnAll.TabStop = False
        Me.btnAll.Text = "&All   "
        '
        'agxDateRange
        '
        Me.agxDateRange.Location = New System.Drawing.Point(6, 20)
        Me.agxDateRange.Name = "agxDateRange"
        Me.agxDateRange.Size = New System.Drawing.Size(308, 53)
        Me.agxDateRange.TabIndex = 10
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(6, 45)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(460, 24)
        Me.lblHeader.TabIndex = 7
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cflxAccounts
        '
        Me.cflxAccounts.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxAccounts.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.cflxAccounts.ColumnInfo = "10,1,0,0,0,85,Columns:"
        Me.cflxAccounts.Location = New System.Drawing.Point(6, 69)
        Me.cflxAccounts.Name = "cflxAccounts"
        Me.cflxAccounts.Rows.DefaultSize = 19
        Me.cflxAccounts.Size = New System.Drawing.Size(460, 220)
        Me.cflxAccounts.StyleInfo = resources.GetString("cflxAccounts.StyleInfo")
        Me.cflxAccounts.TabIndex = 2
        '
        'grpDateRange
        '
        Me.grpDateRange.agxText = "Date"
        Me.grpDateRange.Controls.Add(Me.agxDateRange)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpDateRange.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpDateRange.Location = New System.Drawing.Point(8, 312)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(457, 83)
        Me.grpDateRange.TabIndex = 11
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date"
        '
        'lblActivity
        '
        Me.lblActivity.agxAutoSize = True
        Me.lblActivity.agxText = "Filter:"
        Me.lblActivity.AutoSize = True
        Me.lblActivity.BackColor = System.Drawing.Color.Transparent
        Me.lblActivity.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblActivity.Location = New System.Drawing.Point(7, 17)
        Me.lblActivity.Name = "lblActivity"
        Me.lblActivity.Size = New System.Drawing.Size(35, 13)
        Me.lblActivity.TabIndex = 13
        Me.lblActivity.Text = "Filter:"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(48, 14)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatus.Size = New System.Drawing.Size(153, 20)
        Me.cboStatus.TabIndex = 12
        '
        'frmAdvancedInventoryDetailRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(480, 447)
        Me.Controls.Add(Me.lblActivity)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.cflxAccounts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAdvancedInventoryDetailRptDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Inventory Detail"
        CType(Me.cflxAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateRange.ResumeLayout(False)
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
