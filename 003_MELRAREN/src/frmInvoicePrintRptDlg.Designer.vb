<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoicePrintRptDlg
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnPrint As GARDENIA.AEButton
    Friend WithEvents btnPreview As GARDENIA.AEButton
    Friend WithEvents btnPreferences As GARDENIA.AEButton
    Friend WithEvents ctxtNumberOfCopies As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtComments As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblNumberToPrint As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents lblPrinterLabel As System.Windows.Forms.Label
    Friend WithEvents lblDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblCustomerLabel As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceNumberLabel As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInvoiceNumberLabel = New System.Windows.Forms.Label()
        Me.lblInvoiceNumber = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblCustomerLabel = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblDateLabel = New System.Windows.Forms.Label()
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.lblPrinterLabel = New System.Windows.Forms.Label()
        Me.ctxtComments = New C1.Win.C1Input.C1TextBox()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnPrint = New GARDENIA.AEButton()
        Me.btnPreview = New GARDENIA.AEButton()
        Me.btnPreferences = New GARDENIA.AEButton()
        Me.lblNumberToPrint = New System.Windows.Forms.Label()
        Me.ctxtNumberOfCopies = New C1.Win.C1Input.C1TextBox()
        CType(Me.ctxtComments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNumberOfCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInvoiceNumberLabel
        '
        Me.lblInvoiceNumberLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceNumberLabel.Location = New System.Drawing.Point(16, 18)
        Me.lblInvoiceNumberLabel.Name = "lblInvoiceNumberLabel"
        Me.lblInvoiceNumberLabel.Size = New System.Drawing.Size(100, 16)
        Me.lblInvoiceNumberLabel.TabIndex = 0
        Me.lblInvoiceNumberLabel.Text = "Number"
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Location = New System.Drawing.Point(24, 34)
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Size = New System.Drawing.Size(100, 18)
        Me.lblInvoiceNumber.TabIndex = 1
        '
        'lblCustomer
        '
        Me.lblCustomer.Location = New System.Drawing.Point(24, 74)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(392, 20)
        Me.lblCustomer.TabIndex = 3
        '
        'lblCustomerLabel
        '
        Me.lblCustomerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerLabel.Location = New System.Drawing.Point(16, 52)
        Me.lblCustomerLabel.Name = "lblCustomerLabel"
        Me.lblCustomerLabel.Size = New System.Drawing.Size(100, 17)
        Me.lblCustomerLabel.TabIndex = 2
        Me.lblCustomerLabel.Text = "Customer"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(24, 119)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(392, 17)
        Me.lblDate.TabIndex = 5
        '
        'lblDateLabel
        '
        Me.lblDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateLabel.Location = New System.Drawing.Point(16, 97)
        Me.lblDateLabel.Name = "lblDateLabel"
        Me.lblDateLabel.Size = New System.Drawing.Size(100, 17)
        Me.lblDateLabel.TabIndex = 4
        Me.lblDateLabel.Text = "Date"
        '
        'lblPrinter
        '
        Me.lblPrinter.Location = New System.Drawing.Point(24, 163)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(392, 17)
        Me.lblPrinter.TabIndex = 7
        '
        'lblPrinterLabel
        '
        Me.lblPrinterLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterLabel.Location = New System.Drawing.Point(16, 141)
        Me.lblPrinterLabel.Name = "lblPrinterLabel"
        Me.lblPrinterLabel.Size = New System.Drawing.Size(100, 18)
        Me.lblPrinterLabel.TabIndex = 6
        Me.lblPrinterLabel.Text = "Printer"
        '
        'ctxtComments
        '
        Me.ctxtComments.Location = New System.Drawing.Point(16, 215)
        Me.ctxtComments.Multiline = True
        Me.ctxtComments.Name = "ctxtComments"
        Me.ctxtComments.Size = New System.Drawing.Size(408, 69)
        Me.ctxtComments.TabIndex = 8
        Me.ctxtComments.Tag = Nothing
        '
        'lblComments
        '
        Me.lblComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComments.Location = New System.Drawing.Point(16, 193)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(100, 17)
        Me.lblComments.TabIndex = 9
        Me.lblComments.Text = "Comments"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(16, 297)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(408, 1)
        Me.Label10.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(360, 330)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Close"
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Appearance.Options.UseForeColor = True
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnPrint.Location = New System.Drawing.Point(281, 330)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "Pr&int"
        '
        'btnPreview
        '
        Me.btnPreview.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreview.Appearance.Options.UseForeColor = True
        Me.btnPreview.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPreview.Location = New System.Drawing.Point(149, 330)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(128, 23)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "Print P&review"
        '
        'btnPreferences
        '
        Me.btnPreferences.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPreferences.Appearance.Options.UseForeColor = True
        Me.btnPreferences.Location = New System.Drawing.Point(16, 330)
        Me.btnPreferences.Name = "btnPreferences"
        Me.btnPreferences.Size = New System.Drawing.Size(75, 23)
        Me.btnPreferences.TabIndex = 1
        Me.btnPreferences.Text = "&Preferences"
        '
        'lblNumberToPrint
        '
        Me.lblNumberToPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberToPrint.Location = New System.Drawing.Point(280, 18)
        Me.lblNumberToPrint.Name = "lblNumberToPrint"
        Me.lblNumberToPrint.Size = New System.Drawing.Size(128, 16)
        Me.lblNumberToPrint.TabIndex = 15
        Me.lblNumberToPrint.Text = "Quantity"
        Me.lblNumberToPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtNumberOfCopies
        '
        Me.ctxtNumberOfCopies.Location = New System.Drawing.Point(352, 37)
        Me.ctxtNumberOfCopies.Name = "ctxtNumberOfCopies"
        Me.ctxtNumberOfCopies.Size = New System.Drawing.Size(56, 20)
        Me.ctxtNumberOfCopies.TabIndex = 0
        Me.ctxtNumberOfCopies.Tag = Nothing
        '
        'frmInvoicePrintRptDlg
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 359)
        Me.Controls.Add(Me.ctxtComments)
        Me.Controls.Add(Me.ctxtNumberOfCopies)
        Me.Controls.Add(Me.lblNumberToPrint)
        Me.Controls.Add(Me.btnPreferences)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.lblPrinter)
        Me.Controls.Add(Me.lblPrinterLabel)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblDateLabel)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lblCustomerLabel)
        Me.Controls.Add(Me.lblInvoiceNumber)
        Me.Controls.Add(Me.lblInvoiceNumberLabel)
        Me.Name = "frmInvoicePrintRptDlg"
        Me.Text = "Print Setup"
        CType(Me.ctxtComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNumberOfCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
