<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionPointOfSale
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents bizContact As AEPickerLabelContact
    Friend WithEvents lblTransactionDate As System.Windows.Forms.Label
    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents lblReference As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents grpPayment As System.Windows.Forms.GroupBox
    Friend WithEvents optCash As System.Windows.Forms.RadioButton
    Friend WithEvents optCheque As System.Windows.Forms.RadioButton
    Friend WithEvents optCreditCard As System.Windows.Forms.RadioButton
    Friend WithEvents optCharge As System.Windows.Forms.RadioButton
    Friend WithEvents lblBankAccount As System.Windows.Forms.Label
    Friend WithEvents bizBankAccount As AEPickerLabelAccount
    Friend WithEvents lblColType As System.Windows.Forms.Label
    Friend WithEvents lblColAccount As System.Windows.Forms.Label
    Friend WithEvents lblColDescription As System.Windows.Forms.Label
    Friend WithEvents lblColQuantity As System.Windows.Forms.Label
    Friend WithEvents lblColPrice As System.Windows.Forms.Label
    Friend WithEvents lblColTotal As System.Windows.Forms.Label
    Friend WithEvents lblColTax As System.Windows.Forms.Label
    Friend WithEvents pnlLines As System.Windows.Forms.Panel
    Friend WithEvents lblGST As System.Windows.Forms.Label
    Friend WithEvents lblGSTAmount As System.Windows.Forms.Label
    Friend WithEvents lblPST As System.Windows.Forms.Label
    Friend WithEvents lblPSTAmount As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents chkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents btnRecord As GARDENIA.AEButton
    Friend WithEvents btnRecap As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.bizContact = New MELRAREN.AEPickerLabelContact()
        Me.lblTransactionDate = New System.Windows.Forms.Label()
        Me.txtTransactionDate = New GARDENIA.AEDateEdit()
        Me.lblReference = New System.Windows.Forms.Label()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.grpPayment = New System.Windows.Forms.GroupBox()
        Me.optCash = New System.Windows.Forms.RadioButton()
        Me.optCheque = New System.Windows.Forms.RadioButton()
        Me.optCreditCard = New System.Windows.Forms.RadioButton()
        Me.optCharge = New System.Windows.Forms.RadioButton()
        Me.lblBankAccount = New System.Windows.Forms.Label()
        Me.bizBankAccount = New MELRAREN.AEPickerLabelAccount()
        Me.lblColType = New System.Windows.Forms.Label()
        Me.lblColAccount = New System.Windows.Forms.Label()
        Me.lblColDescription = New System.Windows.Forms.Label()
        Me.lblColQuantity = New System.Windows.Forms.Label()
        Me.lblColPrice = New System.Windows.Forms.Label()
        Me.lblColTotal = New System.Windows.Forms.Label()
        Me.lblColTax = New System.Windows.Forms.Label()
        Me.pnlLines = New System.Windows.Forms.Panel()
        Me.lblGST = New System.Windows.Forms.Label()
        Me.lblGSTAmount = New System.Windows.Forms.Label()
        Me.lblPST = New System.Windows.Forms.Label()
        Me.lblPSTAmount = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.chkPrint = New System.Windows.Forms.CheckBox()
        Me.btnRecord = New GARDENIA.AEButton()
        Me.btnRecap = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPayment.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblContact
        '
        Me.lblContact.Location = New System.Drawing.Point(8, 12)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(90, 20)
        Me.lblContact.Text = "Customer:"
        '
        'bizContact
        '
        Me.bizContact.AEValue = ""
        Me.bizContact.Location = New System.Drawing.Point(100, 10)
        Me.bizContact.Name = "bizContact"
        Me.bizContact.Size = New System.Drawing.Size(300, 20)
        Me.bizContact.TabIndex = 0
        '
        'lblTransactionDate
        '
        Me.lblTransactionDate.Location = New System.Drawing.Point(420, 12)
        Me.lblTransactionDate.Name = "lblTransactionDate"
        Me.lblTransactionDate.Size = New System.Drawing.Size(80, 20)
        Me.lblTransactionDate.Text = "Date:"
        '
        'txtTransactionDate
        '
        Me.txtTransactionDate.Location = New System.Drawing.Point(500, 10)
        Me.txtTransactionDate.Name = "txtTransactionDate"
        Me.txtTransactionDate.Size = New System.Drawing.Size(100, 20)
        Me.txtTransactionDate.TabIndex = 1
        '
        'lblReference
        '
        Me.lblReference.Location = New System.Drawing.Point(620, 12)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(70, 20)
        Me.lblReference.Text = "Invoice #:"
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(690, 10)
        Me.txtReference.MaxLength = 20
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(100, 20)
        Me.txtReference.TabIndex = 2
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 40)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(90, 20)
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(100, 38)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(300, 20)
        Me.txtDescription.TabIndex = 3
        '
        'grpPayment
        '
        Me.grpPayment.Controls.Add(Me.optCash)
        Me.grpPayment.Controls.Add(Me.optCheque)
        Me.grpPayment.Controls.Add(Me.optCreditCard)
        Me.grpPayment.Controls.Add(Me.optCharge)
        Me.grpPayment.Location = New System.Drawing.Point(420, 36)
        Me.grpPayment.Name = "grpPayment"
        Me.grpPayment.Size = New System.Drawing.Size(370, 44)
        Me.grpPayment.TabIndex = 4
        Me.grpPayment.TabStop = False
        Me.grpPayment.Text = "Payment"
        '
        'optCash
        '
        Me.optCash.Checked = True
        Me.optCash.Location = New System.Drawing.Point(8, 16)
        Me.optCash.Name = "optCash"
        Me.optCash.Size = New System.Drawing.Size(80, 20)
        Me.optCash.TabIndex = 0
        Me.optCash.TabStop = True
        Me.optCash.Text = "Cash"
        '
        'optCheque
        '
        Me.optCheque.Location = New System.Drawing.Point(95, 16)
        Me.optCheque.Name = "optCheque"
        Me.optCheque.Size = New System.Drawing.Size(80, 20)
        Me.optCheque.TabIndex = 1
        Me.optCheque.Text = "Cheque"
        '
        'optCreditCard
        '
        Me.optCreditCard.Location = New System.Drawing.Point(180, 16)
        Me.optCreditCard.Name = "optCreditCard"
        Me.optCreditCard.Size = New System.Drawing.Size(95, 20)
        Me.optCreditCard.TabIndex = 2
        Me.optCreditCard.Text = "Credit Card"
        '
        'optCharge
        '
        Me.optCharge.Location = New System.Drawing.Point(280, 16)
        Me.optCharge.Name = "optCharge"
        Me.optCharge.Size = New System.Drawing.Size(80, 20)
        Me.optCharge.TabIndex = 3
        Me.optCharge.Text = "Account"
        '
        'lblBankAccount
        '
        Me.lblBankAccount.Location = New System.Drawing.Point(8, 66)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(90, 20)
        Me.lblBankAccount.Text = "Deposit to:"
        '
        'bizBankAccount
        '
        Me.bizBankAccount.AEValue = ""
        Me.bizBankAccount.Location = New System.Drawing.Point(100, 64)
        Me.bizBankAccount.Name = "bizBankAccount"
        Me.bizBankAccount.Size = New System.Drawing.Size(300, 20)
        Me.bizBankAccount.TabIndex = 5
        '
        'lblColType
        '
        Me.lblColType.Location = New System.Drawing.Point(8, 96)
        Me.lblColType.Name = "lblColType"
        Me.lblColType.Size = New System.Drawing.Size(44, 16)
        Me.lblColType.Text = "Type"
        '
        'lblColAccount
        '
        Me.lblColAccount.Location = New System.Drawing.Point(51, 96)
        Me.lblColAccount.Name = "lblColAccount"
        Me.lblColAccount.Size = New System.Drawing.Size(200, 16)
        Me.lblColAccount.Text = "Account"
        '
        'lblColDescription
        '
        Me.lblColDescription.Location = New System.Drawing.Point(254, 96)
        Me.lblColDescription.Name = "lblColDescription"
        Me.lblColDescription.Size = New System.Drawing.Size(180, 16)
        Me.lblColDescription.Text = "Description"
        '
        'lblColQuantity
        '
        Me.lblColQuantity.Location = New System.Drawing.Point(438, 96)
        Me.lblColQuantity.Name = "lblColQuantity"
        Me.lblColQuantity.Size = New System.Drawing.Size(78, 16)
        Me.lblColQuantity.Text = "Quantity"
        '
        'lblColPrice
        '
        Me.lblColPrice.Location = New System.Drawing.Point(517, 96)
        Me.lblColPrice.Name = "lblColPrice"
        Me.lblColPrice.Size = New System.Drawing.Size(78, 16)
        Me.lblColPrice.Text = "Price"
        '
        'lblColTotal
        '
        Me.lblColTotal.Location = New System.Drawing.Point(597, 96)
        Me.lblColTotal.Name = "lblColTotal"
        Me.lblColTotal.Size = New System.Drawing.Size(78, 16)
        Me.lblColTotal.Text = "Amount"
        '
        'lblColTax
        '
        Me.lblColTax.Location = New System.Drawing.Point(677, 96)
        Me.lblColTax.Name = "lblColTax"
        Me.lblColTax.Size = New System.Drawing.Size(55, 16)
        Me.lblColTax.Text = "Tax"
        '
        'pnlLines
        '
        Me.pnlLines.AutoScroll = True
        Me.pnlLines.Location = New System.Drawing.Point(0, 114)
        Me.pnlLines.Name = "pnlLines"
        Me.pnlLines.Size = New System.Drawing.Size(800, 220)
        Me.pnlLines.TabIndex = 6
        '
        'lblGST
        '
        Me.lblGST.Location = New System.Drawing.Point(560, 342)
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Size = New System.Drawing.Size(110, 18)
        Me.lblGST.Text = "GST:"
        '
        'lblGSTAmount
        '
        Me.lblGSTAmount.Location = New System.Drawing.Point(670, 342)
        Me.lblGSTAmount.Name = "lblGSTAmount"
        Me.lblGSTAmount.Size = New System.Drawing.Size(110, 18)
        Me.lblGSTAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPST
        '
        Me.lblPST.Location = New System.Drawing.Point(560, 362)
        Me.lblPST.Name = "lblPST"
        Me.lblPST.Size = New System.Drawing.Size(110, 18)
        Me.lblPST.Text = "PST:"
        '
        'lblPSTAmount
        '
        Me.lblPSTAmount.Location = New System.Drawing.Point(670, 362)
        Me.lblPSTAmount.Name = "lblPSTAmount"
        Me.lblPSTAmount.Size = New System.Drawing.Size(110, 18)
        Me.lblPSTAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(560, 382)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(110, 18)
        Me.lblTotal.Text = "Total:"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Location = New System.Drawing.Point(670, 382)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(110, 18)
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPrint
        '
        Me.chkPrint.Location = New System.Drawing.Point(8, 382)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(200, 20)
        Me.chkPrint.TabIndex = 7
        Me.chkPrint.Text = "Print invoice"
        '
        'btnRecord
        '
        Me.btnRecord.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecord.Appearance.Options.UseForeColor = True
        Me.btnRecord.Location = New System.Drawing.Point(545, 412)
        Me.btnRecord.Name = "btnRecord"
        Me.btnRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnRecord.TabIndex = 8
        Me.btnRecord.Text = "&Record"
        '
        'btnRecap
        '
        Me.btnRecap.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecap.Appearance.Options.UseForeColor = True
        Me.btnRecap.Location = New System.Drawing.Point(625, 412)
        Me.btnRecap.Name = "btnRecap"
        Me.btnRecap.Size = New System.Drawing.Size(75, 23)
        Me.btnRecap.TabIndex = 9
        Me.btnRecap.Text = "Rec&ap"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(705, 412)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "&Close"
        '
        'frmTransactionPointOfSale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(800, 445)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.bizContact)
        Me.Controls.Add(Me.lblTransactionDate)
        Me.Controls.Add(Me.txtTransactionDate)
        Me.Controls.Add(Me.lblReference)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.grpPayment)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.bizBankAccount)
        Me.Controls.Add(Me.lblColType)
        Me.Controls.Add(Me.lblColAccount)
        Me.Controls.Add(Me.lblColDescription)
        Me.Controls.Add(Me.lblColQuantity)
        Me.Controls.Add(Me.lblColPrice)
        Me.Controls.Add(Me.lblColTotal)
        Me.Controls.Add(Me.lblColTax)
        Me.Controls.Add(Me.pnlLines)
        Me.Controls.Add(Me.lblGST)
        Me.Controls.Add(Me.lblGSTAmount)
        Me.Controls.Add(Me.lblPST)
        Me.Controls.Add(Me.lblPSTAmount)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.chkPrint)
        Me.Controls.Add(Me.btnRecord)
        Me.Controls.Add(Me.btnRecap)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "TransactionPointOfSale"
        Me.Text = "Point Of Sale"
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPayment.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
