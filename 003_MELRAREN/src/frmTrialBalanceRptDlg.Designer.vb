<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrialBalanceRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAsAtDateLabel As System.Windows.Forms.Label
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents chkShowZeroBalance As GARDENIA.AECheckEdit
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtAsAtDate As GARDENIA.AEDateEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.chkShowZeroBalance = New GARDENIA.AECheckEdit()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.lblAsAtDateLabel = New System.Windows.Forms.Label()
        Me.txtAsAtDate = New GARDENIA.AEDateEdit()
        Me.grpOptions.SuspendLayout()
        Me.grpDate.SuspendLayout()
        CType(Me.txtAsAtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAsAtDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkShowZeroBalance)
        Me.grpOptions.Location = New System.Drawing.Point(8, 8)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(440, 60)
        Me.grpOptions.TabIndex = 0
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'chkShowZeroBalance
        '
        Me.chkShowZeroBalance.Location = New System.Drawing.Point(16, 24)
        Me.chkShowZeroBalance.Name = "chkShowZeroBalance"
        Me.chkShowZeroBalance.Size = New System.Drawing.Size(248, 25)
        Me.chkShowZeroBalance.TabIndex = 1
        Me.chkShowZeroBalance.Text = "Show accounts with zero balances"
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.txtAsAtDate)
        Me.grpDate.Controls.Add(Me.lblAsAtDateLabel)
        Me.grpDate.Location = New System.Drawing.Point(8, 76)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(440, 57)
        Me.grpDate.TabIndex = 19
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date"
        '
        'lblAsAtDateLabel
        '
        Me.lblAsAtDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAsAtDateLabel.Location = New System.Drawing.Point(16, 22)
        Me.lblAsAtDateLabel.Name = "lblAsAtDateLabel"
        Me.lblAsAtDateLabel.Size = New System.Drawing.Size(216, 15)
        Me.lblAsAtDateLabel.TabIndex = 0
        Me.lblAsAtDateLabel.Text = "Show account balances as at the end of:"
        '
        'txtAsAtDate
        '
        Me.txtAsAtDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtAsAtDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtAsAtDate.Location = New System.Drawing.Point(238, 19)
        Me.txtAsAtDate.Name = "txtAsAtDate"
        Me.txtAsAtDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAsAtDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAsAtDate.Size = New System.Drawing.Size(100, 20)
        Me.txtAsAtDate.TabIndex = 2
        '
        'frmTrialBalanceRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(456, 152)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.grpOptions)
        Me.Name = "frmTrialBalanceRptDlg"
        Me.Text = "Trial Balance Report Setup"
        Me.grpOptions.ResumeLayout(False)
        Me.grpDate.ResumeLayout(False)
        CType(Me.txtAsAtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAsAtDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
