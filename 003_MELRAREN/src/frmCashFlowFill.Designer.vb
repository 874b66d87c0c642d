<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashFlowFill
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabFill = New System.Windows.Forms.TabControl()
        Me.tbpRow = New System.Windows.Forms.TabPage()
        Me.btnRowApply = New GARDENIA.AEButton()
        Me.grpRow = New System.Windows.Forms.GroupBox()
        Me.cboActualRow = New AEDropDownFiscal()
        Me.cboBudgetRow = New AEDropDownFiscal()
        Me.lblPercent2 = New System.Windows.Forms.Label()
        Me.rdbRow6 = New System.Windows.Forms.RadioButton()
        Me.lblDivider5 = New System.Windows.Forms.Label()
        Me.rdbRow5 = New System.Windows.Forms.RadioButton()
        Me.ctxtRowPct4 = New C1.Win.C1Input.C1TextBox()
        Me.lblDivider4 = New System.Windows.Forms.Label()
        Me.rdbRow4 = New System.Windows.Forms.RadioButton()
        Me.ctxtRowInc3 = New C1.Win.C1Input.C1TextBox()
        Me.lblRow3 = New System.Windows.Forms.Label()
        Me.ctxtRowAmt3 = New C1.Win.C1Input.C1TextBox()
        Me.lblDivider3 = New System.Windows.Forms.Label()
        Me.rdbRow3 = New System.Windows.Forms.RadioButton()
        Me.lblPercent1 = New System.Windows.Forms.Label()
        Me.ctxtRowPct2 = New C1.Win.C1Input.C1TextBox()
        Me.lblRow2 = New System.Windows.Forms.Label()
        Me.ctxtRowAmt2 = New C1.Win.C1Input.C1TextBox()
        Me.lblDivider2 = New System.Windows.Forms.Label()
        Me.rdbRow2 = New System.Windows.Forms.RadioButton()
        Me.ctxtRowAmt1 = New C1.Win.C1Input.C1TextBox()
        Me.lblDivider1 = New System.Windows.Forms.Label()
        Me.rdbRow1 = New System.Windows.Forms.RadioButton()
        Me.lblRowDescription = New System.Windows.Forms.Label()
        Me.btnRowCancel = New GARDENIA.AEButton()
        Me.tbpColumn = New System.Windows.Forms.TabPage()
        Me.btnColumnCancel = New GARDENIA.AEButton()
        Me.btnColumnApply = New GARDENIA.AEButton()
        Me.grpColumn = New System.Windows.Forms.GroupBox()
        Me.cboBudgetColumn = New AEDropDownFiscal()
        Me.cboActualColumn = New AEDropDownFiscal()
        Me.lblPercent3 = New System.Windows.Forms.Label()
        Me.rdbCol3 = New System.Windows.Forms.RadioButton()
        Me.lblDivider7 = New System.Windows.Forms.Label()
        Me.rdbCol2 = New System.Windows.Forms.RadioButton()
        Me.ctxtColPct = New C1.Win.C1Input.C1TextBox()
        Me.lblDivider6 = New System.Windows.Forms.Label()
        Me.rdbCol1 = New System.Windows.Forms.RadioButton()
        Me.lblColumnDescription = New System.Windows.Forms.Label()
        Me.tbpSheet = New System.Windows.Forms.TabPage()
        Me.btnSheetCancel = New GARDENIA.AEButton()
        Me.lblAllDescription = New System.Windows.Forms.Label()
        Me.grpSheet = New System.Windows.Forms.GroupBox()
        Me.cboProjectedSheet = New GARDENIA.AEDropDownString()
        Me.rdbSheet4 = New System.Windows.Forms.RadioButton()
        Me.lblDivider10 = New System.Windows.Forms.Label()
        Me.cboBudgetSheet = New AEDropDownFiscal()
        Me.cboActualSheet = New AEDropDownFiscal()
        Me.lblPercent4 = New System.Windows.Forms.Label()
        Me.rdbSheet3 = New System.Windows.Forms.RadioButton()
        Me.lblDivider9 = New System.Windows.Forms.Label()
        Me.rdbSheet2 = New System.Windows.Forms.RadioButton()
        Me.ctxtSheetPct = New C1.Win.C1Input.C1TextBox()
        Me.lblDivider8 = New System.Windows.Forms.Label()
        Me.rdbSheet1 = New System.Windows.Forms.RadioButton()
        Me.btnSheetApply = New GARDENIA.AEButton()
        Me.TabFill.SuspendLayout()
        Me.tbpRow.SuspendLayout()
        Me.grpRow.SuspendLayout()
        CType(Me.cboActualRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBudgetRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRowPct4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRowInc3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRowAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRowPct2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRowAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRowAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpColumn.SuspendLayout()
        Me.grpColumn.SuspendLayout()
        CType(Me.cboBudgetColumn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActualColumn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtColPct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpSheet.SuspendLayout()
        Me.grpSheet.SuspendLayout()
        CType(Me.cboProjectedSheet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBudgetSheet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActualSheet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtSheetPct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabFill
        '
        Me.TabFill.Controls.Add(Me.tbpRow)
        Me.TabFill.Controls.Add(Me.tbpColumn)
        Me.TabFill.Controls.Add(Me.tbpSheet)
        Me.TabFill.ItemSize = New System.Drawing.Size(42, 18)
        Me.TabFill.Location = New System.Drawing.Point(8, 8)
        Me.TabFill.Name = "TabFill"
        Me.TabFill.SelectedIndex = 0
        Me.TabFill.Size = New System.Drawing.Size(628, 488)
        Me.TabFill.TabIndex = 0
        '
        'tbpRow
        '
        Me.tbpRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpRow.Controls.Add(Me.btnRowApply)
        Me.tbpRow.Controls.Add(Me.grpRow)
        Me.tbpRow.Controls.Add(Me.lblRowDescription)
        Me.tbpRow.Controls.Add(Me.btnRowCancel)
        Me.tbpRow.Location = New System.Drawing.Point(4, 22)
        Me.tbpRow.Name = "tbpRow"
        Me.tbpRow.Size = New System.Drawing.Size(620, 462)
        Me.tbpRow.TabIndex = 0
        Me.tbpRow.Text = "Row"
        '
        'btnRowApply
        '
        Me.btnRowApply.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRowApply.Appearance.Options.UseForeColor = True
        Me.btnRowApply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRowApply.Location = New System.Drawing.Point(456, 432)
        Me.btnRowApply.Name = "btnRowApply"
        Me.btnRowApply.Size = New System.Drawing.Size(75, 23)
        Me.btnRowApply.TabIndex = 14
        Me.btnRowApply.Text = "&Apply"
        '
        'grpRow
        '
        Me.grpRow.Controls.Add(Me.cboActualRow)
        Me.grpRow.Controls.Add(Me.cboBudgetRow)
        Me.grpRow.Controls.Add(Me.lblPercent2)
        Me.grpRow.Controls.Add(Me.rdbRow6)
        Me.grpRow.Controls.Add(Me.lblDivider5)
        Me.grpRow.Controls.Add(Me.rdbRow5)
        Me.grpRow.Controls.Add(Me.ctxtRowPct4)
        Me.grpRow.Controls.Add(Me.lblDivider4)
        Me.grpRow.Controls.Add(Me.rdbRow4)
        Me.grpRow.Controls.Add(Me.ctxtRowInc3)
        Me.grpRow.Controls.Add(Me.lblRow3)
        Me.grpRow.Controls.Add(Me.ctxtRowAmt3)
        Me.grpRow.Controls.Add(Me.lblDivider3)
        Me.grpRow.Controls.Add(Me.rdbRow3)
        Me.grpRow.Controls.Add(Me.lblPercent1)
        Me.grpRow.Controls.Add(Me.ctxtRowPct2)
        Me.grpRow.Controls.Add(Me.lblRow2)
        Me.grpRow.Controls.Add(Me.ctxtRowAmt2)
        Me.grpRow.Controls.Add(Me.lblDivider2)
        Me.grpRow.Controls.Add(Me.rdbRow2)
        Me.grpRow.Controls.Add(Me.ctxtRowAmt1)
        Me.grpRow.Controls.Add(Me.lblDivider1)
        Me.grpRow.Controls.Add(Me.rdbRow1)
        Me.grpRow.Location = New System.Drawing.Point(8, 48)
        Me.grpRow.Name = "grpRow"
        Me.grpRow.Size = New System.Drawing.Size(604, 368)
        Me.grpRow.TabIndex = 1
        Me.grpRow.TabStop = False
        '
        'cboActualRow
        '
        Me.cboActualRow.Location = New System.Drawing.Point(27, 316)
        Me.cboActualRow.Name = "cboActualRow"
        Me.cboActualRow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboActualRow.Size = New System.Drawing.Size(125, 20)
        Me.cboActualRow.TabIndex = 115
        '
        'cboBudgetRow
        '
        Me.cboBudgetRow.Location = New System.Drawing.Point(27, 247)
        Me.cboBudgetRow.Name = "cboBudgetRow"
        Me.cboBudgetRow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBudgetRow.Size = New System.Drawing.Size(125, 20)
        Me.cboBudgetRow.TabIndex = 114
        '
        'lblPercent2
        '
        Me.lblPercent2.AutoSize = True
        Me.lblPercent2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPercent2.Location = New System.Drawing.Point(570, 181)
        Me.lblPercent2.Name = "lblPercent2"
        Me.lblPercent2.Size = New System.Drawing.Size(18, 13)
        Me.lblPercent2.TabIndex = 71
        Me.lblPercent2.Text = "%"
        Me.lblPercent2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdbRow6
        '
        Me.rdbRow6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbRow6.Location = New System.Drawing.Point(8, 290)
        Me.rdbRow6.Name = "rdbRow6"
        Me.rdbRow6.Size = New System.Drawing.Size(590, 26)
        Me.rdbRow6.TabIndex = 12
        Me.rdbRow6.Text = "Set the current row to the actual transaction amounts for this account from the following fiscal year:"
        '
        'lblDivider5
        '
        Me.lblDivider5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider5.Location = New System.Drawing.Point(8, 282)
        Me.lblDivider5.Name = "lblDivider5"
        Me.lblDivider5.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider5.TabIndex = 64
        '
        'rdbRow5
        '
        Me.rdbRow5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbRow5.Location = New System.Drawing.Point(8, 222)
        Me.rdbRow5.Name = "rdbRow5"
        Me.rdbRow5.Size = New System.Drawing.Size(580, 25)
        Me.rdbRow5.TabIndex = 10
        Me.rdbRow5.Text = "Set the current row to the budget amounts for this account from the following fiscal year:"
        '
        'ctxtRowPct4
        '
        Me.ctxtRowPct4.Location = New System.Drawing.Point(527, 177)
        Me.ctxtRowPct4.Name = "ctxtRowPct4"
        Me.ctxtRowPct4.Size = New System.Drawing.Size(39, 21)
        Me.ctxtRowPct4.TabIndex = 9
        Me.ctxtRowPct4.Tag = Nothing
        '
        'lblDivider4
        '
        Me.lblDivider4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider4.Location = New System.Drawing.Point(8, 214)
        Me.lblDivider4.Name = "lblDivider4"
        Me.lblDivider4.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider4.TabIndex = 60
        '
        'rdbRow4
        '
        Me.rdbRow4.AutoSize = True
        Me.rdbRow4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbRow4.Location = New System.Drawing.Point(8, 179)
        Me.rdbRow4.Name = "rdbRow4"
        Me.rdbRow4.Size = New System.Drawing.Size(330, 17)
        Me.rdbRow4.TabIndex = 8
        Me.rdbRow4.Text = "Adjust each of the amounts in the current row by the following:"
        '
        'ctxtRowInc3
        '
        Me.ctxtRowInc3.Location = New System.Drawing.Point(527, 139)
        Me.ctxtRowInc3.Name = "ctxtRowInc3"
        Me.ctxtRowInc3.Size = New System.Drawing.Size(55, 21)
        Me.ctxtRowInc3.TabIndex = 7
        Me.ctxtRowInc3.Tag = Nothing
        '
        'lblRow3
        '
        Me.lblRow3.AutoSize = True
        Me.lblRow3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRow3.Location = New System.Drawing.Point(24, 143)
        Me.lblRow3.Name = "lblRow3"
        Me.lblRow3.Size = New System.Drawing.Size(283, 13)
        Me.lblRow3.TabIndex = 57
        Me.lblRow3.Text = "Then successive periods change by the following amount:"
        Me.lblRow3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtRowAmt3
        '
        Me.ctxtRowAmt3.Location = New System.Drawing.Point(527, 115)
        Me.ctxtRowAmt3.Name = "ctxtRowAmt3"
        Me.ctxtRowAmt3.Size = New System.Drawing.Size(55, 21)
        Me.ctxtRowAmt3.TabIndex = 6
        Me.ctxtRowAmt3.Tag = Nothing
        '
        'lblDivider3
        '
        Me.lblDivider3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider3.Location = New System.Drawing.Point(8, 171)
        Me.lblDivider3.Name = "lblDivider3"
        Me.lblDivider3.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider3.TabIndex = 55
        '
        'rdbRow3
        '
        Me.rdbRow3.AutoSize = True
        Me.rdbRow3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbRow3.Location = New System.Drawing.Point(8, 117)
        Me.rdbRow3.Name = "rdbRow3"
        Me.rdbRow3.Size = New System.Drawing.Size(229, 17)
        Me.rdbRow3.TabIndex = 5
        Me.rdbRow3.Text = "Set the first amount of the current row to:"
        '
        'lblPercent1
        '
        Me.lblPercent1.AutoSize = True
        Me.lblPercent1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPercent1.Location = New System.Drawing.Point(570, 82)
        Me.lblPercent1.Name = "lblPercent1"
        Me.lblPercent1.Size = New System.Drawing.Size(18, 13)
        Me.lblPercent1.TabIndex = 53
        Me.lblPercent1.Text = "%"
        Me.lblPercent1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtRowPct2
        '
        Me.ctxtRowPct2.Location = New System.Drawing.Point(527, 78)
        Me.ctxtRowPct2.Name = "ctxtRowPct2"
        Me.ctxtRowPct2.Size = New System.Drawing.Size(39, 21)
        Me.ctxtRowPct2.TabIndex = 4
        Me.ctxtRowPct2.Tag = Nothing
        '
        'lblRow2
        '
        Me.lblRow2.AutoSize = True
        Me.lblRow2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRow2.Location = New System.Drawing.Point(24, 82)
        Me.lblRow2.Name = "lblRow2"
        Me.lblRow2.Size = New System.Drawing.Size(244, 13)
        Me.lblRow2.TabIndex = 51
        Me.lblRow2.Text = "Then successive periods change by the following:"
        Me.lblRow2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtRowAmt2
        '
        Me.ctxtRowAmt2.Location = New System.Drawing.Point(527, 54)
        Me.ctxtRowAmt2.Name = "ctxtRowAmt2"
        Me.ctxtRowAmt2.Size = New System.Drawing.Size(55, 21)
        Me.ctxtRowAmt2.TabIndex = 3
        Me.ctxtRowAmt2.Tag = Nothing
        '
        'lblDivider2
        '
        Me.lblDivider2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider2.Location = New System.Drawing.Point(8, 109)
        Me.lblDivider2.Name = "lblDivider2"
        Me.lblDivider2.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider2.TabIndex = 49
        '
        'rdbRow2
        '
        Me.rdbRow2.AutoSize = True
        Me.rdbRow2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbRow2.Location = New System.Drawing.Point(8, 56)
        Me.rdbRow2.Name = "rdbRow2"
        Me.rdbRow2.Size = New System.Drawing.Size(229, 17)
        Me.rdbRow2.TabIndex = 2
        Me.rdbRow2.Text = "Set the first amount of the current row to:"
        '
        'ctxtRowAmt1
        '
        Me.ctxtRowAmt1.Location = New System.Drawing.Point(527, 14)
        Me.ctxtRowAmt1.Name = "ctxtRowAmt1"
        Me.ctxtRowAmt1.Size = New System.Drawing.Size(55, 21)
        Me.ctxtRowAmt1.TabIndex = 1
        Me.ctxtRowAmt1.Tag = Nothing
        '
        'lblDivider1
        '
        Me.lblDivider1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider1.Location = New System.Drawing.Point(8, 48)
        Me.lblDivider1.Name = "lblDivider1"
        Me.lblDivider1.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider1.TabIndex = 46
        '
        'rdbRow1
        '
        Me.rdbRow1.AutoSize = True
        Me.rdbRow1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbRow1.Location = New System.Drawing.Point(8, 16)
        Me.rdbRow1.Name = "rdbRow1"
        Me.rdbRow1.Size = New System.Drawing.Size(309, 17)
        Me.rdbRow1.TabIndex = 0
        Me.rdbRow1.Text = "Set each period in the current row to the following amount:"
        '
        'lblRowDescription
        '
        Me.lblRowDescription.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRowDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRowDescription.Location = New System.Drawing.Point(8, 8)
        Me.lblRowDescription.Name = "lblRowDescription"
        Me.lblRowDescription.Size = New System.Drawing.Size(604, 36)
        Me.lblRowDescription.TabIndex = 0
        Me.lblRowDescription.Text = "This function automatically fills the grid using one of the methods below. "
        '
        'btnRowCancel
        '
        Me.btnRowCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRowCancel.Appearance.Options.UseForeColor = True
        Me.btnRowCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRowCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRowCancel.Location = New System.Drawing.Point(537, 432)
        Me.btnRowCancel.Name = "btnRowCancel"
        Me.btnRowCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnRowCancel.TabIndex = 98
        Me.btnRowCancel.Text = "&Cancel"
        '
        'tbpColumn
        '
        Me.tbpColumn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpColumn.Controls.Add(Me.btnColumnCancel)
        Me.tbpColumn.Controls.Add(Me.btnColumnApply)
        Me.tbpColumn.Controls.Add(Me.grpColumn)
        Me.tbpColumn.Controls.Add(Me.lblColumnDescription)
        Me.tbpColumn.Location = New System.Drawing.Point(4, 22)
        Me.tbpColumn.Name = "tbpColumn"
        Me.tbpColumn.Size = New System.Drawing.Size(620, 462)
        Me.tbpColumn.TabIndex = 1
        Me.tbpColumn.Text = "Column"
        '
        'btnColumnCancel
        '
        Me.btnColumnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnColumnCancel.Appearance.Options.UseForeColor = True
        Me.btnColumnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnColumnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnColumnCancel.Location = New System.Drawing.Point(537, 432)
        Me.btnColumnCancel.Name = "btnColumnCancel"
        Me.btnColumnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnColumnCancel.TabIndex = 99
        Me.btnColumnCancel.Text = "&Cancel"
        '
        'btnColumnApply
        '
        Me.btnColumnApply.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnColumnApply.Appearance.Options.UseForeColor = True
        Me.btnColumnApply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnColumnApply.Location = New System.Drawing.Point(456, 432)
        Me.btnColumnApply.Name = "btnColumnApply"
        Me.btnColumnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnColumnApply.TabIndex = 21
        Me.btnColumnApply.Text = "&Apply"
        '
        'grpColumn
        '
        Me.grpColumn.Controls.Add(Me.cboBudgetColumn)
        Me.grpColumn.Controls.Add(Me.cboActualColumn)
        Me.grpColumn.Controls.Add(Me.lblPercent3)
        Me.grpColumn.Controls.Add(Me.rdbCol3)
        Me.grpColumn.Controls.Add(Me.lblDivider7)
        Me.grpColumn.Controls.Add(Me.rdbCol2)
        Me.grpColumn.Controls.Add(Me.ctxtColPct)
        Me.grpColumn.Controls.Add(Me.lblDivider6)
        Me.grpColumn.Controls.Add(Me.rdbCol1)
        Me.grpColumn.Location = New System.Drawing.Point(8, 48)
        Me.grpColumn.Name = "grpColumn"
        Me.grpColumn.Size = New System.Drawing.Size(604, 368)
        Me.grpColumn.TabIndex = 1
        Me.grpColumn.TabStop = False
        '
        'cboBudgetColumn
        '
        Me.cboBudgetColumn.Location = New System.Drawing.Point(27, 80)
        Me.cboBudgetColumn.Name = "cboBudgetColumn"
        Me.cboBudgetColumn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBudgetColumn.Size = New System.Drawing.Size(125, 20)
        Me.cboBudgetColumn.TabIndex = 116
        '
        'cboActualColumn
        '
        Me.cboActualColumn.Location = New System.Drawing.Point(27, 154)
        Me.cboActualColumn.Name = "cboActualColumn"
        Me.cboActualColumn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboActualColumn.Size = New System.Drawing.Size(125, 20)
        Me.cboActualColumn.TabIndex = 115
        '
        'lblPercent3
        '
        Me.lblPercent3.AutoSize = True
        Me.lblPercent3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPercent3.Location = New System.Drawing.Point(568, 18)
        Me.lblPercent3.Name = "lblPercent3"
        Me.lblPercent3.Size = New System.Drawing.Size(18, 13)
        Me.lblPercent3.TabIndex = 83
        Me.lblPercent3.Text = "%"
        Me.lblPercent3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdbCol3
        '
        Me.rdbCol3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbCol3.Location = New System.Drawing.Point(8, 127)
        Me.rdbCol3.Name = "rdbCol3"
        Me.rdbCol3.Size = New System.Drawing.Size(590, 27)
        Me.rdbCol3.TabIndex = 19
        Me.rdbCol3.Text = "Set the current column to the actual transaction amounts for this account from the following fiscal year:"
        '
        'lblDivider7
        '
        Me.lblDivider7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider7.Location = New System.Drawing.Point(8, 118)
        Me.lblDivider7.Name = "lblDivider7"
        Me.lblDivider7.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider7.TabIndex = 77
        '
        'rdbCol2
        '
        Me.rdbCol2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbCol2.Location = New System.Drawing.Point(8, 56)
        Me.rdbCol2.Name = "rdbCol2"
        Me.rdbCol2.Size = New System.Drawing.Size(590, 24)
        Me.rdbCol2.TabIndex = 17
        Me.rdbCol2.Text = "Set the current column to the budget amounts for this account from the following fiscal year:"
        '
        'ctxtColPct
        '
        Me.ctxtColPct.Location = New System.Drawing.Point(527, 14)
        Me.ctxtColPct.Name = "ctxtColPct"
        Me.ctxtColPct.Size = New System.Drawing.Size(39, 21)
        Me.ctxtColPct.TabIndex = 16
        Me.ctxtColPct.Tag = Nothing
        '
        'lblDivider6
        '
        Me.lblDivider6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider6.Location = New System.Drawing.Point(8, 48)
        Me.lblDivider6.Name = "lblDivider6"
        Me.lblDivider6.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider6.TabIndex = 73
        '
        'rdbCol1
        '
        Me.rdbCol1.AutoSize = True
        Me.rdbCol1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbCol1.Location = New System.Drawing.Point(8, 16)
        Me.rdbCol1.Name = "rdbCol1"
        Me.rdbCol1.Size = New System.Drawing.Size(345, 17)
        Me.rdbCol1.TabIndex = 15
        Me.rdbCol1.Text = "Adjust each of the amounts in the current column by the following:"
        '
        'lblColumnDescription
        '
        Me.lblColumnDescription.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblColumnDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblColumnDescription.Location = New System.Drawing.Point(8, 8)
        Me.lblColumnDescription.Name = "lblColumnDescription"
        Me.lblColumnDescription.Size = New System.Drawing.Size(568, 44)
        Me.lblColumnDescription.TabIndex = 0
        Me.lblColumnDescription.Text = "This function automatically fills the grid using one of the methods below. "
        '
        'tbpSheet
        '
        Me.tbpSheet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpSheet.Controls.Add(Me.btnSheetCancel)
        Me.tbpSheet.Controls.Add(Me.lblAllDescription)
        Me.tbpSheet.Controls.Add(Me.grpSheet)
        Me.tbpSheet.Controls.Add(Me.btnSheetApply)
        Me.tbpSheet.Location = New System.Drawing.Point(4, 22)
        Me.tbpSheet.Name = "tbpSheet"
        Me.tbpSheet.Size = New System.Drawing.Size(620, 462)
        Me.tbpSheet.TabIndex = 2
        Me.tbpSheet.Text = "Entire Worksheet"
        '
        'btnSheetCancel
        '
        Me.btnSheetCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSheetCancel.Appearance.Options.UseForeColor = True
        Me.btnSheetCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSheetCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSheetCancel.Location = New System.Drawing.Point(537, 432)
        Me.btnSheetCancel.Name = "btnSheetCancel"
        Me.btnSheetCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnSheetCancel.TabIndex = 100
        Me.btnSheetCancel.Text = "&Cancel"
        '
        'lblAllDescription
        '
        Me.lblAllDescription.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblAllDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAllDescription.Location = New System.Drawing.Point(8, 8)
        Me.lblAllDescription.Name = "lblAllDescription"
        Me.lblAllDescription.Size = New System.Drawing.Size(576, 44)
        Me.lblAllDescription.TabIndex = 53
        Me.lblAllDescription.Text = "This function automatically fills the grid using one of the methods below. "
        '
        'grpSheet
        '
        Me.grpSheet.Controls.Add(Me.cboProjectedSheet)
        Me.grpSheet.Controls.Add(Me.rdbSheet4)
        Me.grpSheet.Controls.Add(Me.lblDivider10)
        Me.grpSheet.Controls.Add(Me.cboBudgetSheet)
        Me.grpSheet.Controls.Add(Me.cboActualSheet)
        Me.grpSheet.Controls.Add(Me.lblPercent4)
        Me.grpSheet.Controls.Add(Me.rdbSheet3)
        Me.grpSheet.Controls.Add(Me.lblDivider9)
        Me.grpSheet.Controls.Add(Me.rdbSheet2)
        Me.grpSheet.Controls.Add(Me.ctxtSheetPct)
        Me.grpSheet.Controls.Add(Me.lblDivider8)
        Me.grpSheet.Controls.Add(Me.rdbSheet1)
        Me.grpSheet.Location = New System.Drawing.Point(8, 48)
        Me.grpSheet.Name = "grpSheet"
        Me.grpSheet.Size = New System.Drawing.Size(604, 368)
        Me.grpSheet.TabIndex = 1
        Me.grpSheet.TabStop = False
        '
        'cboProjectedSheet
        '
        Me.cboProjectedSheet.Location = New System.Drawing.Point(29, 209)
        Me.cboProjectedSheet.Name = "cboProjectedSheet"
        Me.cboProjectedSheet.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProjectedSheet.Size = New System.Drawing.Size(125, 20)
        Me.cboProjectedSheet.TabIndex = 119
        '
        'rdbSheet4
        '
        Me.rdbSheet4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbSheet4.Location = New System.Drawing.Point(7, 178)
        Me.rdbSheet4.Name = "rdbSheet4"
        Me.rdbSheet4.Size = New System.Drawing.Size(590, 31)
        Me.rdbSheet4.TabIndex = 117
        Me.rdbSheet4.Text = "Set the entire worksheet to the actual transaction amounts from the following fiscal year:"
        '
        'lblDivider10
        '
        Me.lblDivider10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider10.Location = New System.Drawing.Point(7, 175)
        Me.lblDivider10.Name = "lblDivider10"
        Me.lblDivider10.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider10.TabIndex = 118
        '
        'cboBudgetSheet
        '
        Me.cboBudgetSheet.Location = New System.Drawing.Point(30, 75)
        Me.cboBudgetSheet.Name = "cboBudgetSheet"
        Me.cboBudgetSheet.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBudgetSheet.Size = New System.Drawing.Size(125, 20)
        Me.cboBudgetSheet.TabIndex = 116
        '
        'cboActualSheet
        '
        Me.cboActualSheet.Location = New System.Drawing.Point(30, 142)
        Me.cboActualSheet.Name = "cboActualSheet"
        Me.cboActualSheet.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboActualSheet.Size = New System.Drawing.Size(125, 20)
        Me.cboActualSheet.TabIndex = 115
        '
        'lblPercent4
        '
        Me.lblPercent4.AutoSize = True
        Me.lblPercent4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPercent4.Location = New System.Drawing.Point(570, 18)
        Me.lblPercent4.Name = "lblPercent4"
        Me.lblPercent4.Size = New System.Drawing.Size(18, 13)
        Me.lblPercent4.TabIndex = 83
        Me.lblPercent4.Text = "%"
        Me.lblPercent4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdbSheet3
        '
        Me.rdbSheet3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbSheet3.Location = New System.Drawing.Point(8, 111)
        Me.rdbSheet3.Name = "rdbSheet3"
        Me.rdbSheet3.Size = New System.Drawing.Size(590, 31)
        Me.rdbSheet3.TabIndex = 26
        Me.rdbSheet3.Text = "Set the entire worksheet to the actual transaction amounts from the following fiscal year:"
        '
        'lblDivider9
        '
        Me.lblDivider9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider9.Location = New System.Drawing.Point(8, 108)
        Me.lblDivider9.Name = "lblDivider9"
        Me.lblDivider9.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider9.TabIndex = 77
        '
        'rdbSheet2
        '
        Me.rdbSheet2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbSheet2.Location = New System.Drawing.Point(8, 51)
        Me.rdbSheet2.Name = "rdbSheet2"
        Me.rdbSheet2.Size = New System.Drawing.Size(590, 24)
        Me.rdbSheet2.TabIndex = 24
        Me.rdbSheet2.Text = "Set the entire worksheet to the budget amounts from the following fiscal year:"
        '
        'ctxtSheetPct
        '
        Me.ctxtSheetPct.Location = New System.Drawing.Point(527, 14)
        Me.ctxtSheetPct.Name = "ctxtSheetPct"
        Me.ctxtSheetPct.Size = New System.Drawing.Size(39, 21)
        Me.ctxtSheetPct.TabIndex = 23
        Me.ctxtSheetPct.Tag = Nothing
        '
        'lblDivider8
        '
        Me.lblDivider8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider8.Location = New System.Drawing.Point(8, 48)
        Me.lblDivider8.Name = "lblDivider8"
        Me.lblDivider8.Size = New System.Drawing.Size(590, 1)
        Me.lblDivider8.TabIndex = 73
        '
        'rdbSheet1
        '
        Me.rdbSheet1.AutoSize = True
        Me.rdbSheet1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbSheet1.Location = New System.Drawing.Point(8, 16)
        Me.rdbSheet1.Name = "rdbSheet1"
        Me.rdbSheet1.Size = New System.Drawing.Size(339, 17)
        Me.rdbSheet1.TabIndex = 22
        Me.rdbSheet1.Text = "Adjust each of the amounts in the current sheet by the following:"
        '
        'btnSheetApply
        '
        Me.btnSheetApply.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSheetApply.Appearance.Options.UseForeColor = True
        Me.btnSheetApply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSheetApply.Location = New System.Drawing.Point(456, 432)
        Me.btnSheetApply.Name = "btnSheetApply"
        Me.btnSheetApply.Size = New System.Drawing.Size(75, 23)
        Me.btnSheetApply.TabIndex = 28
        Me.btnSheetApply.Text = "&Apply"
        '
        'frmCashFlowFill
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(643, 504)
        Me.Controls.Add(Me.TabFill)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCashFlowFill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auto Fill"
        Me.TabFill.ResumeLayout(False)
        Me.tbpRow.ResumeLayout(False)
        Me.grpRow.ResumeLayout(False)
        Me.grpRow.PerformLayout()
        CType(Me.cboActualRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBudgetRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRowPct4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRowInc3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRowAmt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRowPct2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRowAmt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRowAmt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpColumn.ResumeLayout(False)
        Me.grpColumn.ResumeLayout(False)
        Me.grpColumn.PerformLayout()
        CType(Me.cboBudgetColumn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActualColumn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtColPct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpSheet.ResumeLayout(False)
        Me.grpSheet.ResumeLayout(False)
        Me.grpSheet.PerformLayout()
        CType(Me.cboProjectedSheet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBudgetSheet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActualSheet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtSheetPct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnColumnCancel As GARDENIA.AEButton
    Friend WithEvents btnSheetCancel As GARDENIA.AEButton
    Friend WithEvents cboBudgetRow As AEDropDownFiscal
    Friend WithEvents cboActualRow As AEDropDownFiscal
    Friend WithEvents cboBudgetColumn As AEDropDownFiscal
    Friend WithEvents cboActualColumn As AEDropDownFiscal
    Friend WithEvents cboBudgetSheet As AEDropDownFiscal
    Friend WithEvents cboActualSheet As AEDropDownFiscal
    Friend WithEvents cboProjectedSheet As GARDENIA.AEDropDownString
    Friend WithEvents rdbSheet4 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDivider10 As System.Windows.Forms.Label
    Friend WithEvents TabFill As System.Windows.Forms.TabControl
    Friend WithEvents tbpRow As System.Windows.Forms.TabPage
    Friend WithEvents tbpColumn As System.Windows.Forms.TabPage
    Friend WithEvents tbpSheet As System.Windows.Forms.TabPage
    Friend WithEvents lblRowDescription As System.Windows.Forms.Label
    Friend WithEvents lblColumnDescription As System.Windows.Forms.Label
    Friend WithEvents grpRow As System.Windows.Forms.GroupBox
    Friend WithEvents lblPercent2 As System.Windows.Forms.Label
    Friend WithEvents rdbRow6 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDivider5 As System.Windows.Forms.Label
    Friend WithEvents rdbRow5 As System.Windows.Forms.RadioButton
    Friend WithEvents ctxtRowPct4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblDivider4 As System.Windows.Forms.Label
    Friend WithEvents rdbRow4 As System.Windows.Forms.RadioButton
    Friend WithEvents ctxtRowInc3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblRow3 As System.Windows.Forms.Label
    Friend WithEvents ctxtRowAmt3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblDivider3 As System.Windows.Forms.Label
    Friend WithEvents rdbRow3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblPercent1 As System.Windows.Forms.Label
    Friend WithEvents ctxtRowPct2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblRow2 As System.Windows.Forms.Label
    Friend WithEvents ctxtRowAmt2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblDivider2 As System.Windows.Forms.Label
    Friend WithEvents rdbRow2 As System.Windows.Forms.RadioButton
    Friend WithEvents ctxtRowAmt1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblDivider1 As System.Windows.Forms.Label
    Friend WithEvents rdbRow1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpColumn As System.Windows.Forms.GroupBox
    Friend WithEvents lblPercent3 As System.Windows.Forms.Label
    Friend WithEvents rdbCol3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDivider7 As System.Windows.Forms.Label
    Friend WithEvents rdbCol2 As System.Windows.Forms.RadioButton
    Friend WithEvents ctxtColPct As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblDivider6 As System.Windows.Forms.Label
    Friend WithEvents rdbCol1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnRowCancel As GARDENIA.AEButton
    Friend WithEvents btnColumnApply As GARDENIA.AEButton
    Friend WithEvents rdbSheet3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSheet2 As System.Windows.Forms.RadioButton
    Friend WithEvents ctxtSheetPct As C1.Win.C1Input.C1TextBox
    Friend WithEvents rdbSheet1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpSheet As System.Windows.Forms.GroupBox
    Friend WithEvents lblPercent4 As System.Windows.Forms.Label
    Friend WithEvents lblDivider9 As System.Windows.Forms.Label
    Friend WithEvents lblDivider8 As System.Windows.Forms.Label
    Friend WithEvents lblAllDescription As System.Windows.Forms.Label
    Friend WithEvents btnSheetApply As GARDENIA.AEButton
    Friend WithEvents btnRowApply As GARDENIA.AEButton
End Class
