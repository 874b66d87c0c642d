<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashFlowReportDlg
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnGenerate As GARDENIA.AEButton
    Friend WithEvents chkOptionsShowZero As GARDENIA.AECheckEdit
    Friend WithEvents optDateQuarterly As System.Windows.Forms.RadioButton
    Friend WithEvents optDateFullYear As System.Windows.Forms.RadioButton
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashFlowReportDlg))
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.optDateQuarterly = New System.Windows.Forms.RadioButton()
        Me.optDateFullYear = New System.Windows.Forms.RadioButton()
        Me.chkOptionsShowZero = New GARDENIA.AECheckEdit()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnGenerate = New GARDENIA.AEButton()
        Me.grpDate.SuspendLayout()
        CType(Me.chkOptionsShowZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.optDateQuarterly)
        Me.grpDate.Controls.Add(Me.optDateFullYear)
        Me.grpDate.Location = New System.Drawing.Point(8, 8)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(325, 92)
        Me.grpDate.TabIndex = 0
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "!!Group By"
        '
        'optDateQuarterly
        '
        Me.optDateQuarterly.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDateQuarterly.Location = New System.Drawing.Point(16, 53)
        Me.optDateQuarterly.Name = "optDateQuarterly"
        Me.optDateQuarterly.Size = New System.Drawing.Size(287, 23)
        Me.optDateQuarterly.TabIndex = 4
        Me.optDateQuarterly.Text = "Quarterly - sum values in each quarter"
        '
        'optDateFullYear
        '
        Me.optDateFullYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDateFullYear.Location = New System.Drawing.Point(16, 22)
        Me.optDateFullYear.Name = "optDateFullYear"
        Me.optDateFullYear.Size = New System.Drawing.Size(279, 23)
        Me.optDateFullYear.TabIndex = 1
        Me.optDateFullYear.Text = "Monthly - sum values in each month"
        '
        'chkOptionsShowZero
        '
        Me.chkOptionsShowZero.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOptionsShowZero.Location = New System.Drawing.Point(8, 108)
        Me.chkOptionsShowZero.Name = "chkOptionsShowZero"
        Me.chkOptionsShowZero.Properties.Appearance.Options.UseTextOptions = True
        Me.chkOptionsShowZero.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkOptionsShowZero.Properties.AutoWidth = True
        Me.chkOptionsShowZero.Properties.Caption = "Show accounts with zero balances"
        Me.chkOptionsShowZero.Properties.FullFocusRect = True
        Me.chkOptionsShowZero.Size = New System.Drawing.Size(186, 19)
        Me.chkOptionsShowZero.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(260, 155)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 29
        Me.btnCancel.Text = "&Cancel"
        '
        'btnGenerate
        '
        Me.btnGenerate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGenerate.Appearance.Options.UseForeColor = True
        Me.btnGenerate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGenerate.Location = New System.Drawing.Point(179, 155)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(75, 23)
        Me.btnGenerate.TabIndex = 28
        Me.btnGenerate.Text = "&Generate"
        '
        'frmCashFlowReportDlg
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(342, 186)
        Me.Controls.Add(Me.chkOptionsShowZero)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.grpDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCashFlowReportDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cash Flow Report Setup"
        Me.grpDate.ResumeLayout(False)
        CType(Me.chkOptionsShowZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
