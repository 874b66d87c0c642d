<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXChequePrint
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
    Friend WithEvents btnPrint As GARDENIA.AEButtonSpecial
    Friend WithEvents btnPreferences As GARDENIA.AEButton
    Friend WithEvents btnPreview As GARDENIA.AEButton
    Friend WithEvents btnSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents flxMain As MELRAREN.agxFlexGrid
    Friend WithEvents ctlDateRange As MELRAREN.agxDateRangeWide

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkIncludePrinted As GARDENIA.AECheckEdit
    Friend WithEvents lblHeader As agxSectionHeaderLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXChequePrint))
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnPrint = New GARDENIA.AEButtonSpecial()
        Me.btnPreferences = New GARDENIA.AEButton()
        Me.btnPreview = New GARDENIA.AEButton()
        Me.flxMain = New MELRAREN.agxFlexGrid()
        Me.btnSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblHeader = New MELRAREN.agxSectionHeaderLabel()
        Me.ctlDateRange = New MELRAREN.agxDateRangeWide()
        Me.chkIncludePrinted = New GARDENIA.AECheckEdit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludePrinted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(547, 573)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "&Close"
        '
        'btnPrint
        '
        Me.btnPrint.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.OKButton
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Appearance.Options.UseForeColor = True
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(146, 573)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "Print"
        Me.btnPrint.ToolTip = "Print (Ctrl-P)"
        '
        'btnPreferences
        '
        Me.btnPreferences.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreferences.Appearance.Options.UseForeColor = True
        Me.btnPreferences.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreferences.Location = New System.Drawing.Point(227, 573)
        Me.btnPreferences.Name = "btnPreferences"
        Me.btnPreferences.Size = New System.Drawing.Size(75, 23)
        Me.btnPreferences.TabIndex = 6
        Me.btnPreferences.Text = "Prefere&nces"
        '
        'btnPreview
        '
        Me.btnPreview.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreview.Appearance.Options.UseForeColor = True
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(12, 573)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(128, 23)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "Print P&review"
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(12, 102)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(610, 428)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 2
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.Appearance.Options.UseForeColor = True
        Me.btnSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnSelectAll.Location = New System.Drawing.Point(14, 80)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnSelectAll.TabIndex = 1
        Me.btnSelectAll.Text = "&All   "
        '
        'lblHeader
        '
        Me.lblHeader.agxText = "Cheques"
        Me.lblHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(12, 78)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(610, 24)
        Me.lblHeader.TabIndex = 29
        Me.lblHeader.Text = "Cheques"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctlDateRange
        '
        Me.ctlDateRange.Location = New System.Drawing.Point(6, 12)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(448, 51)
        Me.ctlDateRange.TabIndex = 0
        '
        'chkIncludePrinted
        '
        Me.chkIncludePrinted.Location = New System.Drawing.Point(10, 543)
        Me.chkIncludePrinted.Name = "chkIncludePrinted"
        Me.chkIncludePrinted.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIncludePrinted.Properties.Appearance.Options.UseFont = True
        Me.chkIncludePrinted.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIncludePrinted.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIncludePrinted.Properties.AutoWidth = True
        Me.chkIncludePrinted.Properties.Caption = "!!Include items already printed"
        Me.chkIncludePrinted.Properties.FullFocusRect = True
        Me.chkIncludePrinted.Size = New System.Drawing.Size(169, 19)
        Me.chkIncludePrinted.TabIndex = 3
        '
        'frmGXChequePrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(634, 607)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.ctlDateRange)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.chkIncludePrinted)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreferences)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGXChequePrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Queue - Cheques"
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludePrinted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
