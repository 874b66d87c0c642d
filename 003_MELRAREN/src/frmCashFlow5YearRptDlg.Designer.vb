<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashFlow5YearRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkShowZeroBalances As GARDENIA.AECheckEdit
    Friend WithEvents chkShowCurrentYearProjected As GARDENIA.AECheckEdit
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Note: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashFlow5YearRptDlg))
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.chkShowZeroBalances = New GARDENIA.AECheckEdit()
        Me.chkShowCurrentYearProjected = New GARDENIA.AECheckEdit()
        Me.grpOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkShowZeroBalances)
        Me.grpOptions.Controls.Add(Me.chkShowCurrentYearProjected)
        Me.grpOptions.Location = New System.Drawing.Point(8, 8)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(337, 104)
        Me.grpOptions.TabIndex = 5
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'chkShowZeroBalances
        '
        Me.chkShowZeroBalances.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowZeroBalances.Location = New System.Drawing.Point(15, 63)
        Me.chkShowZeroBalances.Name = "chkShowZeroBalances"
        Me.chkShowZeroBalances.Size = New System.Drawing.Size(313, 22)
        Me.chkShowZeroBalances.TabIndex = 1
        Me.chkShowZeroBalances.Text = "Show accounts with zero balances"
        '
        'chkShowCurrentYearProjected
        '
        Me.chkShowCurrentYearProjected.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowCurrentYearProjected.Location = New System.Drawing.Point(15, 33)
        Me.chkShowCurrentYearProjected.Name = "chkShowCurrentYearProjected"
        Me.chkShowCurrentYearProjected.Size = New System.Drawing.Size(313, 23)
        Me.chkShowCurrentYearProjected.TabIndex = 0
        Me.chkShowCurrentYearProjected.Text = "Include current year projected cashflow"
        '
        'frmCashFlow5YearRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(351, 157)
        Me.Controls.Add(Me.grpOptions)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCashFlow5YearRptDlg"
        Me.Text = "Cash Flow Report Setup"
        Me.grpOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
