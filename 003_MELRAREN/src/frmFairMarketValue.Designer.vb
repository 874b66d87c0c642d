<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFairMarketValue
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cflxGen As MELRAREN.agxFlexGrid
    Friend WithEvents cflxCap As MELRAREN.agxFlexGrid
    Friend WithEvents lblYear As MELRAREN.agxLabel
    Friend WithEvents cboYear As GARDENIA.AEDropDownInteger
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents tlbGeneralAssets As MELRAREN.agxToolbar
    Friend WithEvents tlbCapitalAssets As MELRAREN.agxToolbar
    Friend WithEvents cboView As GARDENIA.AEDropDownInteger
    Friend WithEvents lblView As MELRAREN.agxLabel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents cmlExcelCapitalAssets As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmlPrintCapitalAssets As C1.Win.C1Command.C1CommandLink
    Friend WithEvents pnlCapitalAssets As System.Windows.Forms.Panel
    Friend WithEvents pnlGeneralAssets As System.Windows.Forms.Panel
    Friend WithEvents cmlExcelGeneralAssets As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdExcel As C1.Win.C1Command.C1Command
    Friend WithEvents cmdPrint As C1.Win.C1Command.C1Command
    Friend WithEvents cmlPrintGeneralAssets As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents lblCapitalAssets As System.Windows.Forms.Label
    Friend WithEvents lblGeneralAssets As System.Windows.Forms.Label
    Friend WithEvents tbpCapitalAssets As System.Windows.Forms.TabPage
    Friend WithEvents tbpGeneralAssets As System.Windows.Forms.TabPage

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFairMarketValue))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpGeneralAssets = New System.Windows.Forms.TabPage()
        Me.lblGeneralAssets = New System.Windows.Forms.Label()
        Me.pnlGeneralAssets = New System.Windows.Forms.Panel()
        Me.cflxGen = New MELRAREN.agxFlexGrid()
        Me.tlbGeneralAssets = New MELRAREN.agxToolbar()
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.cmdPrint = New C1.Win.C1Command.C1Command()
        Me.cmdExcel = New C1.Win.C1Command.C1Command()
        Me.cmlPrintGeneralAssets = New C1.Win.C1Command.C1CommandLink()
        Me.cmlExcelGeneralAssets = New C1.Win.C1Command.C1CommandLink()
        Me.tbpCapitalAssets = New System.Windows.Forms.TabPage()
        Me.pnlCapitalAssets = New System.Windows.Forms.Panel()
        Me.cflxCap = New MELRAREN.agxFlexGrid()
        Me.tlbCapitalAssets = New MELRAREN.agxToolbar()
        Me.cmlPrintCapitalAssets = New C1.Win.C1Command.C1CommandLink()
        Me.cmlExcelCapitalAssets = New C1.Win.C1Command.C1CommandLink()
        Me.lblCapitalAssets = New System.Windows.Forms.Label()
        Me.lblYear = New MELRAREN.agxLabel()
        Me.cboYear = New GARDENIA.AEDropDownInteger()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.cboView = New GARDENIA.AEDropDownInteger()
        Me.lblView = New MELRAREN.agxLabel()
        Me.tabMain.SuspendLayout()
        Me.tbpGeneralAssets.SuspendLayout()
        Me.pnlGeneralAssets.SuspendLayout()
        CType(Me.cflxGen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCapitalAssets.SuspendLayout()
        Me.pnlCapitalAssets.SuspendLayout()
        CType(Me.cflxCap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpGeneralAssets)
        Me.tabMain.Controls.Add(Me.tbpCapitalAssets)
        Me.tabMain.ItemSize = New System.Drawing.Size(84, 18)
        Me.tabMain.Location = New System.Drawing.Point(12, 12)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(933, 513)
        Me.tabMain.TabIndex = 1
        Me.tabMain.TabStop = False
        '
        'tbpGeneralAssets
        '
        Me.tbpGeneralAssets.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpGeneralAssets.Controls.Add(Me.lblGeneralAssets)
        Me.tbpGeneralAssets.Controls.Add(Me.pnlGeneralAssets)
        Me.tbpGeneralAssets.Location = New System.Drawing.Point(4, 22)
        Me.tbpGeneralAssets.Name = "tbpGeneralAssets"
        Me.tbpGeneralAssets.Size = New System.Drawing.Size(925, 487)
        Me.tbpGeneralAssets.TabIndex = 0
        Me.tbpGeneralAssets.Text = "!!General Assets"
        Me.tbpGeneralAssets.UseVisualStyleBackColor = True
        '
        'lblGeneralAssets
        '
        Me.lblGeneralAssets.BackColor = System.Drawing.Color.Transparent
        Me.lblGeneralAssets.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGeneralAssets.Location = New System.Drawing.Point(3, 8)
        Me.lblGeneralAssets.Name = "lblGeneralAssets"
        Me.lblGeneralAssets.Size = New System.Drawing.Size(919, 45)
        Me.lblGeneralAssets.TabIndex = 29
        Me.lblGeneralAssets.Text = resources.GetString("lblGeneralAssets.Text")
        '
        'pnlGeneralAssets
        '
        Me.pnlGeneralAssets.Controls.Add(Me.cflxGen)
        Me.pnlGeneralAssets.Controls.Add(Me.tlbGeneralAssets)
        Me.pnlGeneralAssets.Location = New System.Drawing.Point(3, 56)
        Me.pnlGeneralAssets.Name = "pnlGeneralAssets"
        Me.pnlGeneralAssets.Size = New System.Drawing.Size(919, 428)
        Me.pnlGeneralAssets.TabIndex = 32
        '
        'cflxGen
        '
        Me.cflxGen.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxGen.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxGen.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.cflxGen.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxGen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cflxGen.Location = New System.Drawing.Point(0, 27)
        Me.cflxGen.Name = "cflxGen"
        Me.cflxGen.Rows.DefaultSize = 20
        Me.cflxGen.Size = New System.Drawing.Size(919, 401)
        Me.cflxGen.StyleInfo = resources.GetString("cflxGen.StyleInfo")
        Me.cflxGen.TabIndex = 30
        '
        'tlbGeneralAssets
        '
        Me.tlbGeneralAssets.AccessibleName = "Tool Bar"
        Me.tlbGeneralAssets.AutoSize = False
        Me.tlbGeneralAssets.Border.LeftEdge = False
        Me.tlbGeneralAssets.Border.RightEdge = False
        Me.tlbGeneralAssets.Border.Style = C1.Win.C1Command.BorderStyleEnum.Flat
        Me.tlbGeneralAssets.Border.Width = 1
        Me.tlbGeneralAssets.CommandHolder = Me.C1CommandHolder1
        Me.tlbGeneralAssets.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.cmlPrintGeneralAssets, Me.cmlExcelGeneralAssets})
        Me.tlbGeneralAssets.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlbGeneralAssets.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tlbGeneralAssets.Location = New System.Drawing.Point(0, 0)
        Me.tlbGeneralAssets.Movable = False
        Me.tlbGeneralAssets.Name = "tlbGeneralAssets"
        Me.tlbGeneralAssets.Size = New System.Drawing.Size(919, 27)
        Me.tlbGeneralAssets.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Blue
        Me.tlbGeneralAssets.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.cmdPrint)
        Me.C1CommandHolder1.Commands.Add(Me.cmdExcel)
        Me.C1CommandHolder1.Owner = Me
        '
        'cmdPrint
        '
        Me.cmdPrint.Icon = CType(resources.GetObject("cmdPrint.Icon"), System.Drawing.Icon)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.cmdPrint.ShortcutText = ""
        Me.cmdPrint.Text = "&Print..."
        '
        'cmdExcel
        '
        Me.cmdExcel.Icon = CType(resources.GetObject("cmdExcel.Icon"), System.Drawing.Icon)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.cmdExcel.ShortcutText = ""
        Me.cmdExcel.Text = "&Export to Excel"
        '
        'cmlPrintGeneralAssets
        '
        Me.cmlPrintGeneralAssets.ButtonLook = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.cmlPrintGeneralAssets.Command = Me.cmdPrint
        '
        'cmlExcelGeneralAssets
        '
        Me.cmlExcelGeneralAssets.ButtonLook = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.cmlExcelGeneralAssets.Command = Me.cmdExcel
        Me.cmlExcelGeneralAssets.Delimiter = True
        Me.cmlExcelGeneralAssets.SortOrder = 1
        '
        'tbpCapitalAssets
        '
        Me.tbpCapitalAssets.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpCapitalAssets.Controls.Add(Me.pnlCapitalAssets)
        Me.tbpCapitalAssets.Controls.Add(Me.lblCapitalAssets)
        Me.tbpCapitalAssets.Location = New System.Drawing.Point(4, 22)
        Me.tbpCapitalAssets.Name = "tbpCapitalAssets"
        Me.tbpCapitalAssets.Size = New System.Drawing.Size(925, 487)
        Me.tbpCapitalAssets.TabIndex = 1
        Me.tbpCapitalAssets.Text = "!!Capital Assets"
        Me.tbpCapitalAssets.UseVisualStyleBackColor = True
        '
        'pnlCapitalAssets
        '
        Me.pnlCapitalAssets.Controls.Add(Me.cflxCap)
        Me.pnlCapitalAssets.Controls.Add(Me.tlbCapitalAssets)
        Me.pnlCapitalAssets.Location = New System.Drawing.Point(3, 56)
        Me.pnlCapitalAssets.Name = "pnlCapitalAssets"
        Me.pnlCapitalAssets.Size = New System.Drawing.Size(919, 428)
        Me.pnlCapitalAssets.TabIndex = 33
        '
        'cflxCap
        '
        Me.cflxCap.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxCap.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxCap.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.cflxCap.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxCap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cflxCap.Location = New System.Drawing.Point(0, 27)
        Me.cflxCap.Name = "cflxCap"
        Me.cflxCap.Rows.DefaultSize = 20
        Me.cflxCap.Size = New System.Drawing.Size(919, 401)
        Me.cflxCap.StyleInfo = resources.GetString("cflxCap.StyleInfo")
        Me.cflxCap.TabIndex = 32
        '
        'tlbCapitalAssets
        '
        Me.tlbCapitalAssets.AccessibleName = "Tool Bar"
        Me.tlbCapitalAssets.AutoSize = False
        Me.tlbCapitalAssets.Border.LeftEdge = False
        Me.tlbCapitalAssets.Border.RightEdge = False
        Me.tlbCapitalAssets.Border.Style = C1.Win.C1Command.BorderStyleEnum.Flat
        Me.tlbCapitalAssets.Border.Width = 1
        Me.tlbCapitalAssets.CommandHolder = Me.C1CommandHolder1
        Me.tlbCapitalAssets.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.cmlPrintCapitalAssets, Me.cmlExcelCapitalAssets})
        Me.tlbCapitalAssets.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlbCapitalAssets.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tlbCapitalAssets.Location = New System.Drawing.Point(0, 0)
        Me.tlbCapitalAssets.Movable = False
        Me.tlbCapitalAssets.Name = "tlbCapitalAssets"
        Me.tlbCapitalAssets.Size = New System.Drawing.Size(919, 27)
        Me.tlbCapitalAssets.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Blue
        Me.tlbCapitalAssets.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'cmlPrintCapitalAssets
        '
        Me.cmlPrintCapitalAssets.ButtonLook = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.cmlPrintCapitalAssets.Command = Me.cmdPrint
        '
        'cmlExcelCapitalAssets
        '
        Me.cmlExcelCapitalAssets.ButtonLook = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.cmlExcelCapitalAssets.Command = Me.cmdExcel
        Me.cmlExcelCapitalAssets.Delimiter = True
        Me.cmlExcelCapitalAssets.SortOrder = 1
        '
        'lblCapitalAssets
        '
        Me.lblCapitalAssets.BackColor = System.Drawing.Color.Transparent
        Me.lblCapitalAssets.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCapitalAssets.Location = New System.Drawing.Point(3, 8)
        Me.lblCapitalAssets.Name = "lblCapitalAssets"
        Me.lblCapitalAssets.Size = New System.Drawing.Size(919, 45)
        Me.lblCapitalAssets.TabIndex = 31
        Me.lblCapitalAssets.Text = "!!Enter the fair market value for your capital assets.  The values you enter here" &
    " will be placed onto your net worth statement. "
        '
        'lblYear
        '
        Me.lblYear.agxAutoSize = True
        Me.lblYear.agxText = "!!Year:"
        Me.lblYear.AutoSize = True
        Me.lblYear.BackColor = System.Drawing.Color.Transparent
        Me.lblYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYear.Location = New System.Drawing.Point(9, 536)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(41, 13)
        Me.lblYear.TabIndex = 28
        Me.lblYear.Text = "!!Year:"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(54, 533)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(67, 20)
        Me.cboYear.TabIndex = 29
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(868, 535)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 30
        Me.btnClose.Text = "!!Close"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.Location = New System.Drawing.Point(787, 535)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 31
        Me.btnSave.Text = "!!Save"
        '
        'cboView
        '
        Me.cboView.Location = New System.Drawing.Point(216, 533)
        Me.cboView.Name = "cboView"
        Me.cboView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboView.Size = New System.Drawing.Size(138, 20)
        Me.cboView.TabIndex = 32
        '
        'lblView
        '
        Me.lblView.agxText = "View:"
        Me.lblView.agxTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblView.BackColor = System.Drawing.Color.Transparent
        Me.lblView.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblView.Location = New System.Drawing.Point(131, 536)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(82, 13)
        Me.lblView.TabIndex = 33
        Me.lblView.Text = "View:"
        Me.lblView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmFairMarketValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(951, 566)
        Me.Controls.Add(Me.lblView)
        Me.Controls.Add(Me.cboView)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmFairMarketValue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Fair Market Value"
        Me.tabMain.ResumeLayout(False)
        Me.tbpGeneralAssets.ResumeLayout(False)
        Me.pnlGeneralAssets.ResumeLayout(False)
        CType(Me.cflxGen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCapitalAssets.ResumeLayout(False)
        Me.pnlCapitalAssets.ResumeLayout(False)
        CType(Me.cflxCap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
