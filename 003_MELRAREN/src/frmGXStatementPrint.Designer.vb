<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXStatementPrint
    Inherits MELRAREN.frmBase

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

    Friend WithEvents btnPreview As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnPrint As GARDENIA.AEButtonSpecial
    Friend WithEvents btnPreferences As GARDENIA.AEButton
    Friend WithEvents btnSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblHeader As agxSectionHeaderLabel
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents lblStatus As agxLabel
    Friend WithEvents ctlDateRange As agxDateRangeWide
    Friend WithEvents chkIncPaidInvoice As GARDENIA.AECheckEdit

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXStatementPrint))
        Me.btnPreview = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnPrint = New GARDENIA.AEButtonSpecial()
        Me.btnPreferences = New GARDENIA.AEButton()
        Me.btnSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.ctlDateRange = New agxDateRangeWide()
        Me.lblStatus = New agxLabel()
        Me.flxMain = New agxFlexGrid()
        Me.chkIncPaidInvoice = New GARDENIA.AECheckEdit()
        Me.lblHeader = New agxSectionHeaderLabel()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncPaidInvoice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPreview
        '
        Me.btnPreview.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreview.Appearance.Options.UseForeColor = True
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(12, 574)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(128, 23)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "Print P&review"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(534, 574)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "&Close"
        '
        'btnPrint
        '
        Me.btnPrint.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.iButtonCustomText
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Appearance.Options.UseForeColor = True
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(146, 574)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        '
        'btnPreferences
        '
        Me.btnPreferences.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreferences.Appearance.Options.UseForeColor = True
        Me.btnPreferences.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreferences.Location = New System.Drawing.Point(245, 574)
        Me.btnPreferences.Name = "btnPreferences"
        Me.btnPreferences.Size = New System.Drawing.Size(93, 23)
        Me.btnPreferences.TabIndex = 6
        Me.btnPreferences.Text = "Prefere&nces"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.Appearance.Options.UseForeColor = True
        Me.btnSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnSelectAll.Location = New System.Drawing.Point(14, 80)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnSelectAll.TabIndex = 2
        Me.btnSelectAll.Text = "&All   "
        '
        'ctlDateRange
        '
        Me.ctlDateRange.Location = New System.Drawing.Point(6, 12)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(447, 53)
        Me.ctlDateRange.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.agxTextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(11, 535)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(615, 13)
        Me.lblStatus.TabIndex = 46
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(12, 102)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(615, 430)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 3
        '
        'chkIncPaidInvoice
        '
        Me.chkIncPaidInvoice.Location = New System.Drawing.Point(469, 40)
        Me.chkIncPaidInvoice.Name = "chkIncPaidInvoice"
        Me.chkIncPaidInvoice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIncPaidInvoice.Properties.Appearance.Options.UseFont = True
        Me.chkIncPaidInvoice.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIncPaidInvoice.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIncPaidInvoice.Properties.AutoWidth = True
        Me.chkIncPaidInvoice.Properties.Caption = "!!Include paid invoices"
        Me.chkIncPaidInvoice.Properties.FullFocusRect = True
        Me.chkIncPaidInvoice.Size = New System.Drawing.Size(129, 19)
        Me.chkIncPaidInvoice.TabIndex = 1
        '
        'lblHeader
        '
        Me.lblHeader.agxText = "Statements"
        Me.lblHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(12, 78)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(614, 24)
        Me.lblHeader.TabIndex = 41
        Me.lblHeader.Text = "Statements"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGXStatementPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(637, 607)
        Me.Controls.Add(Me.ctlDateRange)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.chkIncPaidInvoice)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreferences)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGXStatementPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Queue - Statements"
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncPaidInvoice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
