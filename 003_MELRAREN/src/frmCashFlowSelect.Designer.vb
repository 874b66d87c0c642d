<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashFlowSelect
    Inherits frmBase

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

    Friend WithEvents agxGridLeft As agxFlexGrid
    Friend WithEvents agxGridCenter As agxFlexGrid
    Friend WithEvents agxGridRight As agxFlexGrid
    Friend WithEvents cboFiscalYears As AEDropDownFiscal
    Friend WithEvents btnAutoFill As GARDENIA.AEButton
    Friend WithEvents btnClear As GARDENIA.AEButton
    Friend WithEvents btnPrint As GARDENIA.AEButton
    Friend WithEvents btnSetup As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnApply As GARDENIA.AEButton
    Friend WithEvents imgCashFlow As System.Windows.Forms.ImageList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashFlowSelect))
        Me.btnAutoFill = New GARDENIA.AEButton
        Me.btnClear = New GARDENIA.AEButton
        Me.btnPrint = New GARDENIA.AEButton
        Me.btnSetup = New GARDENIA.AEButton
        Me.btnCancel = New GARDENIA.AEButton
        Me.imgCashFlow = New System.Windows.Forms.ImageList(Me.components)
        Me.btnApply = New GARDENIA.AEButton
        Me.agxGridLeft = New MELRAREN.agxFlexGrid
        Me.agxGridCenter = New MELRAREN.agxFlexGrid
        Me.agxGridRight = New MELRAREN.agxFlexGrid
        Me.cboFiscalYears = New MELRAREN.AEDropDownFiscal
        Me.grpProjectActual = New System.Windows.Forms.Panel
        Me.rdbActual = New System.Windows.Forms.RadioButton
        Me.rdbProjected = New System.Windows.Forms.RadioButton
        CType(Me.agxGridLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.agxGridCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.agxGridRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFiscalYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpProjectActual.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAutoFill
        '
        Me.btnAutoFill.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAutoFill.Appearance.Options.UseForeColor = True
        Me.btnAutoFill.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAutoFill.Location = New System.Drawing.Point(7, 538)
        Me.btnAutoFill.Name = "btnAutoFill"
        Me.btnAutoFill.Size = New System.Drawing.Size(145, 22)
        Me.btnAutoFill.TabIndex = 100
        Me.btnAutoFill.Text = "&Auto fill"
        '
        'btnClear
        '
        Me.btnClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Appearance.Options.UseForeColor = True
        Me.btnClear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClear.Location = New System.Drawing.Point(158, 538)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 22)
        Me.btnClear.TabIndex = 101
        Me.btnClear.Text = "C&lear..."
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Appearance.Options.UseForeColor = True
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(239, 538)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 22)
        Me.btnPrint.TabIndex = 102
        Me.btnPrint.Text = "&Print..."
        '
        'btnSetup
        '
        Me.btnSetup.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSetup.Appearance.Options.UseForeColor = True
        Me.btnSetup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSetup.Location = New System.Drawing.Point(320, 538)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(75, 22)
        Me.btnSetup.TabIndex = 103
        Me.btnSetup.Text = "&Setup"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(745, 538)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 22)
        Me.btnCancel.TabIndex = 109
        Me.btnCancel.Text = "&Cancel"
        '
        'imgCashFlow
        '
        Me.imgCashFlow.ImageStream = CType(resources.GetObject("imgCashFlow.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgCashFlow.TransparentColor = System.Drawing.Color.Transparent
        Me.imgCashFlow.Images.SetKeyName(0, "")
        '
        'btnApply
        '
        Me.btnApply.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnApply.Appearance.Options.UseForeColor = True
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnApply.Location = New System.Drawing.Point(664, 538)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 22)
        Me.btnApply.TabIndex = 108
        Me.btnApply.Text = "Appl&y"
        '
        'agxGridLeft
        '
        Me.agxGridLeft.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.agxGridLeft.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.agxGridLeft.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.agxGridLeft.Location = New System.Drawing.Point(8, 29)
        Me.agxGridLeft.Name = "agxGridLeft"
        Me.agxGridLeft.Rows.DefaultSize = 20
        Me.agxGridLeft.Size = New System.Drawing.Size(304, 480)
        Me.agxGridLeft.StyleInfo = resources.GetString("agxGridLeft.StyleInfo")
        Me.agxGridLeft.TabIndex = 110
        '
        'agxGridCenter
        '
        Me.agxGridCenter.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.agxGridCenter.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.agxGridCenter.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.agxGridCenter.Location = New System.Drawing.Point(312, 29)
        Me.agxGridCenter.Name = "agxGridCenter"
        Me.agxGridCenter.Rows.DefaultSize = 20
        Me.agxGridCenter.Size = New System.Drawing.Size(358, 496)
        Me.agxGridCenter.StyleInfo = resources.GetString("agxGridCenter.StyleInfo")
        Me.agxGridCenter.TabIndex = 111
        '
        'agxGridRight
        '
        Me.agxGridRight.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.agxGridRight.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.agxGridRight.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.agxGridRight.Location = New System.Drawing.Point(674, 29)
        Me.agxGridRight.Name = "agxGridRight"
        Me.agxGridRight.Rows.DefaultSize = 20
        Me.agxGridRight.Size = New System.Drawing.Size(147, 496)
        Me.agxGridRight.StyleInfo = resources.GetString("agxGridRight.StyleInfo")
        Me.agxGridRight.TabIndex = 112
        '
        'cboFiscalYears
        '
        Me.cboFiscalYears.Location = New System.Drawing.Point(674, 4)
        Me.cboFiscalYears.Name = "cboFiscalYears"
        Me.cboFiscalYears.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFiscalYears.Size = New System.Drawing.Size(147, 20)
        Me.cboFiscalYears.TabIndex = 113
        '
        'grpProjectActual
        '
        Me.grpProjectActual.Controls.Add(Me.rdbActual)
        Me.grpProjectActual.Controls.Add(Me.rdbProjected)
        Me.grpProjectActual.Location = New System.Drawing.Point(8, 512)
        Me.grpProjectActual.Name = "grpProjectActual"
        Me.grpProjectActual.Size = New System.Drawing.Size(304, 17)
        Me.grpProjectActual.TabIndex = 114
        '
        'rdbActual
        '
        Me.rdbActual.Location = New System.Drawing.Point(152, 0)
        Me.rdbActual.Name = "rdbActual"
        Me.rdbActual.Size = New System.Drawing.Size(152, 17)
        Me.rdbActual.TabIndex = 1
        Me.rdbActual.Text = "Display Actual"
        Me.rdbActual.UseVisualStyleBackColor = True
        '
        'rdbProjected
        '
        Me.rdbProjected.Checked = True
        Me.rdbProjected.Location = New System.Drawing.Point(0, 0)
        Me.rdbProjected.Name = "rdbProjected"
        Me.rdbProjected.Size = New System.Drawing.Size(152, 17)
        Me.rdbProjected.TabIndex = 0
        Me.rdbProjected.TabStop = True
        Me.rdbProjected.Text = "Display Projected"
        Me.rdbProjected.UseVisualStyleBackColor = True
        '
        'frmCashFlowSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(828, 567)
        Me.Controls.Add(Me.grpProjectActual)
        Me.Controls.Add(Me.cboFiscalYears)
        Me.Controls.Add(Me.agxGridRight)
        Me.Controls.Add(Me.agxGridCenter)
        Me.Controls.Add(Me.agxGridLeft)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSetup)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnAutoFill)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCashFlowSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cash Flow"
        CType(Me.agxGridLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.agxGridCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.agxGridRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFiscalYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpProjectActual.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rdbProjected As System.Windows.Forms.RadioButton
    Friend WithEvents rdbActual As System.Windows.Forms.RadioButton
    Friend WithEvents grpProjectActual As System.Windows.Forms.Panel
End Class
