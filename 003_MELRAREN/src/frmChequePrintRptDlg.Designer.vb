<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChequePrintRptDlg
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnPreferences As GARDENIA.AEButton
    Friend WithEvents btnPreview As GARDENIA.AEButton
    Friend WithEvents btnPrint As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblChequeNumberLabel As System.Windows.Forms.Label
    Friend WithEvents lblChequeNumber As System.Windows.Forms.Label
    Friend WithEvents lblPayeeLabel As System.Windows.Forms.Label
    Friend WithEvents lblPayee As System.Windows.Forms.Label
    Friend WithEvents lblDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblPrinterLabel As System.Windows.Forms.Label
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnPreferences = New GARDENIA.AEButton()
        Me.btnPreview = New GARDENIA.AEButton()
        Me.btnPrint = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.lblPrinterLabel = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblDateLabel = New System.Windows.Forms.Label()
        Me.lblPayee = New System.Windows.Forms.Label()
        Me.lblPayeeLabel = New System.Windows.Forms.Label()
        Me.lblChequeNumber = New System.Windows.Forms.Label()
        Me.lblChequeNumberLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnPreferences
        '
        Me.btnPreferences.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreferences.Appearance.Options.UseForeColor = True
        Me.btnPreferences.Location = New System.Drawing.Point(63, 227)
        Me.btnPreferences.Name = "btnPreferences"
        Me.btnPreferences.Size = New System.Drawing.Size(75, 23)
        Me.btnPreferences.TabIndex = 1
        Me.btnPreferences.Text = "&Preferences"
        '
        'btnPreview
        '
        Me.btnPreview.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreview.Appearance.Options.UseForeColor = True
        Me.btnPreview.Location = New System.Drawing.Point(144, 227)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(128, 23)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "Print P&review"
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Appearance.Options.UseForeColor = True
        Me.btnPrint.Location = New System.Drawing.Point(278, 227)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "Pr&int"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(359, 227)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Close"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(16, 193)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(408, 2)
        Me.Label10.TabIndex = 44
        '
        'lblPrinter
        '
        Me.lblPrinter.Location = New System.Drawing.Point(24, 163)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(392, 20)
        Me.lblPrinter.TabIndex = 43
        Me.lblPrinter.Text = "lblPrinter"
        '
        'lblPrinterLabel
        '
        Me.lblPrinterLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterLabel.Location = New System.Drawing.Point(16, 149)
        Me.lblPrinterLabel.Name = "lblPrinterLabel"
        Me.lblPrinterLabel.Size = New System.Drawing.Size(100, 20)
        Me.lblPrinterLabel.TabIndex = 42
        Me.lblPrinterLabel.Text = "Printer"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(24, 74)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(392, 19)
        Me.lblDate.TabIndex = 41
        Me.lblDate.Text = "lblDate"
        '
        'lblDateLabel
        '
        Me.lblDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateLabel.Location = New System.Drawing.Point(16, 59)
        Me.lblDateLabel.Name = "lblDateLabel"
        Me.lblDateLabel.Size = New System.Drawing.Size(100, 21)
        Me.lblDateLabel.TabIndex = 40
        Me.lblDateLabel.Text = "Date"
        '
        'lblPayee
        '
        Me.lblPayee.Location = New System.Drawing.Point(24, 119)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.Size = New System.Drawing.Size(392, 22)
        Me.lblPayee.TabIndex = 39
        Me.lblPayee.Text = "lblPayee"
        '
        'lblPayeeLabel
        '
        Me.lblPayeeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayeeLabel.Location = New System.Drawing.Point(16, 104)
        Me.lblPayeeLabel.Name = "lblPayeeLabel"
        Me.lblPayeeLabel.Size = New System.Drawing.Size(100, 19)
        Me.lblPayeeLabel.TabIndex = 38
        Me.lblPayeeLabel.Text = "Payee"
        '
        'lblChequeNumber
        '
        Me.lblChequeNumber.Location = New System.Drawing.Point(24, 30)
        Me.lblChequeNumber.Name = "lblChequeNumber"
        Me.lblChequeNumber.Size = New System.Drawing.Size(272, 20)
        Me.lblChequeNumber.TabIndex = 47
        Me.lblChequeNumber.Text = "lblChequeNumber"
        '
        'lblChequeNumberLabel
        '
        Me.lblChequeNumberLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChequeNumberLabel.Location = New System.Drawing.Point(16, 15)
        Me.lblChequeNumberLabel.Name = "lblChequeNumberLabel"
        Me.lblChequeNumberLabel.Size = New System.Drawing.Size(100, 18)
        Me.lblChequeNumberLabel.TabIndex = 46
        Me.lblChequeNumberLabel.Text = "Number"
        '
        'frmChequePrintRptDlg
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 255)
        Me.Controls.Add(Me.lblChequeNumber)
        Me.Controls.Add(Me.lblChequeNumberLabel)
        Me.Controls.Add(Me.btnPreferences)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblPrinter)
        Me.Controls.Add(Me.lblPrinterLabel)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblDateLabel)
        Me.Controls.Add(Me.lblPayee)
        Me.Controls.Add(Me.lblPayeeLabel)
        Me.Name = "frmChequePrintRptDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Setup"
        Me.ResumeLayout(False)

    End Sub

End Class
