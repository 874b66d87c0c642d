<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupport
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtResults = New agxTextBoxMultiLine
        Me.btnFixAllHistoricalReverseOffsets = New GARDENIA.AEButton
        Me.btnFixHistoricalReverseOffset = New GARDENIA.AEButton
        Me.btnFixPayrollRounding = New GARDENIA.AEButton
        Me.btnHealthCheck = New GARDENIA.AEButton
        Me.btnFixSafeHistoricalReverseOffsets = New GARDENIA.AEButton
        Me.btnFindOutOfBalanceTransactions = New GARDENIA.AEButton
        CType(Me.txtResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtResults
        '
        Me.txtResults.agxMaxLength = 32767
        Me.txtResults.AutoSize = False
        Me.txtResults.ErrorInfo.BeepOnError = True
        Me.txtResults.ErrorInfo.ShowErrorMessage = False
        Me.txtResults.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtResults.Location = New System.Drawing.Point(344, 8)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResults.Size = New System.Drawing.Size(480, 272)
        Me.txtResults.TabIndex = 1
        Me.txtResults.Tag = Nothing
        Me.txtResults.TextDetached = True
        '
        'btnFixAllHistoricalReverseOffsets
        '
        Me.btnFixAllHistoricalReverseOffsets.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnFixAllHistoricalReverseOffsets.Appearance.Options.UseForeColor = True
        Me.btnFixAllHistoricalReverseOffsets.Location = New System.Drawing.Point(8, 104)
        Me.btnFixAllHistoricalReverseOffsets.Name = "btnFixAllHistoricalReverseOffsets"
        Me.btnFixAllHistoricalReverseOffsets.Size = New System.Drawing.Size(320, 24)
        Me.btnFixAllHistoricalReverseOffsets.TabIndex = 0
        Me.btnFixAllHistoricalReverseOffsets.Text = "Fix All Historical Reverse Offsets"
        '
        'btnFixHistoricalReverseOffset
        '
        Me.btnFixHistoricalReverseOffset.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnFixHistoricalReverseOffset.Appearance.Options.UseForeColor = True
        Me.btnFixHistoricalReverseOffset.Location = New System.Drawing.Point(8, 72)
        Me.btnFixHistoricalReverseOffset.Name = "btnFixHistoricalReverseOffset"
        Me.btnFixHistoricalReverseOffset.Size = New System.Drawing.Size(320, 24)
        Me.btnFixHistoricalReverseOffset.TabIndex = 0
        Me.btnFixHistoricalReverseOffset.Text = "Fix Historical Reverse Offset"
        '
        'btnFixPayrollRounding
        '
        Me.btnFixPayrollRounding.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnFixPayrollRounding.Appearance.Options.UseForeColor = True
        Me.btnFixPayrollRounding.Location = New System.Drawing.Point(8, 40)
        Me.btnFixPayrollRounding.Name = "btnFixPayrollRounding"
        Me.btnFixPayrollRounding.Size = New System.Drawing.Size(320, 24)
        Me.btnFixPayrollRounding.TabIndex = 0
        Me.btnFixPayrollRounding.Text = "Fix Payroll Rounding Problem"
        '
        'btnHealthCheck
        '
        Me.btnHealthCheck.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnHealthCheck.Appearance.Options.UseForeColor = True
        Me.btnHealthCheck.Location = New System.Drawing.Point(8, 8)
        Me.btnHealthCheck.Name = "btnHealthCheck"
        Me.btnHealthCheck.Size = New System.Drawing.Size(320, 24)
        Me.btnHealthCheck.TabIndex = 0
        Me.btnHealthCheck.Text = "Run Database Open Health Check"
        '
        'btnFixSafeHistoricalReverseOffsets
        '
        Me.btnFixSafeHistoricalReverseOffsets.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnFixSafeHistoricalReverseOffsets.Appearance.Options.UseForeColor = True
        Me.btnFixSafeHistoricalReverseOffsets.Location = New System.Drawing.Point(8, 136)
        Me.btnFixSafeHistoricalReverseOffsets.Name = "btnFixSafeHistoricalReverseOffsets"
        Me.btnFixSafeHistoricalReverseOffsets.Size = New System.Drawing.Size(320, 24)
        Me.btnFixSafeHistoricalReverseOffsets.TabIndex = 2
        Me.btnFixSafeHistoricalReverseOffsets.Text = "Fix Safe Historical Reverse Offsets"
        '
        'btnFindOutOfBalanceTransactions
        '
        Me.btnFindOutOfBalanceTransactions.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnFindOutOfBalanceTransactions.Appearance.Options.UseForeColor = True
        Me.btnFindOutOfBalanceTransactions.Location = New System.Drawing.Point(8, 166)
        Me.btnFindOutOfBalanceTransactions.Name = "btnFindOutOfBalanceTransactions"
        Me.btnFindOutOfBalanceTransactions.Size = New System.Drawing.Size(320, 24)
        Me.btnFindOutOfBalanceTransactions.TabIndex = 3
        Me.btnFindOutOfBalanceTransactions.Text = "Find Out Of Balance Transactions"
        '
        'frmSupport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 288)
        Me.Controls.Add(Me.btnFindOutOfBalanceTransactions)
        Me.Controls.Add(Me.btnFixSafeHistoricalReverseOffsets)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.btnFixAllHistoricalReverseOffsets)
        Me.Controls.Add(Me.btnFixHistoricalReverseOffset)
        Me.Controls.Add(Me.btnFixPayrollRounding)
        Me.Controls.Add(Me.btnHealthCheck)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSupport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Support Menu"
        CType(Me.txtResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnHealthCheck As GARDENIA.AEButton
    Friend WithEvents btnFixPayrollRounding As GARDENIA.AEButton
    Friend WithEvents btnFixHistoricalReverseOffset As GARDENIA.AEButton
    Friend WithEvents btnFixAllHistoricalReverseOffsets As GARDENIA.AEButton
    Friend WithEvents txtResults As agxTextBoxMultiLine
    Friend WithEvents btnFixSafeHistoricalReverseOffsets As GARDENIA.AEButton
    Friend WithEvents btnFindOutOfBalanceTransactions As GARDENIA.AEButton
End Class
