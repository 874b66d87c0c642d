<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionARAP
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnDone As GARDENIA.AEButton
    Friend WithEvents cflxMain As MELRAREN.agxFlexGrid
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents ctxtAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblContactName As System.Windows.Forms.Label
    Friend WithEvents lblPaymentAmountLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalPaidLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalPaid As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransactionARAP))
        Me.btnDone = New GARDENIA.AEButton()
        Me.lblTotalPaid = New System.Windows.Forms.Label()
        Me.lblTotalPaidLabel = New System.Windows.Forms.Label()
        Me.lblPaymentAmountLabel = New System.Windows.Forms.Label()
        Me.ctxtAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.lblContactName = New System.Windows.Forms.Label()
        Me.cflxMain = New MELRAREN.agxFlexGrid()
        Me.btnCancel = New GARDENIA.AEButton()
        CType(Me.ctxtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDone
        '
        Me.btnDone.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDone.Appearance.Options.UseForeColor = True
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDone.Location = New System.Drawing.Point(479, 372)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.TabIndex = 2
        Me.btnDone.Text = "&OK"
        '
        'lblTotalPaid
        '
        Me.lblTotalPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPaid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotalPaid.Location = New System.Drawing.Point(470, 318)
        Me.lblTotalPaid.Name = "lblTotalPaid"
        Me.lblTotalPaid.Size = New System.Drawing.Size(104, 21)
        Me.lblTotalPaid.TabIndex = 13
        Me.lblTotalPaid.Text = "Amount"
        Me.lblTotalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalPaidLabel
        '
        Me.lblTotalPaidLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPaidLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotalPaidLabel.Location = New System.Drawing.Point(336, 318)
        Me.lblTotalPaidLabel.Name = "lblTotalPaidLabel"
        Me.lblTotalPaidLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalPaidLabel.Size = New System.Drawing.Size(124, 20)
        Me.lblTotalPaidLabel.TabIndex = 12
        Me.lblTotalPaidLabel.Text = "Total paid:"
        Me.lblTotalPaidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaymentAmountLabel
        '
        Me.lblPaymentAmountLabel.Location = New System.Drawing.Point(369, 12)
        Me.lblPaymentAmountLabel.Name = "lblPaymentAmountLabel"
        Me.lblPaymentAmountLabel.Size = New System.Drawing.Size(148, 24)
        Me.lblPaymentAmountLabel.TabIndex = 22
        Me.lblPaymentAmountLabel.Text = "Payment amount:"
        Me.lblPaymentAmountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtAmount
        '
        Me.ctxtAmount.Location = New System.Drawing.Point(528, 15)
        Me.ctxtAmount.Name = "ctxtAmount"
        Me.ctxtAmount.Size = New System.Drawing.Size(104, 21)
        Me.ctxtAmount.TabIndex = 0
        Me.ctxtAmount.Tag = Nothing
        '
        'lblContactName
        '
        Me.lblContactName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblContactName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactName.Location = New System.Drawing.Point(13, 14)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(391, 24)
        Me.lblContactName.TabIndex = 23
        Me.lblContactName.Text = "Contact name"
        Me.lblContactName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cflxMain
        '
        Me.cflxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(12, 52)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 20
        Me.cflxMain.Size = New System.Drawing.Size(620, 259)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(560, 372)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'frmTransactionARAP
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblContactName)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.lblPaymentAmountLabel)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.lblTotalPaid)
        Me.Controls.Add(Me.lblTotalPaidLabel)
        Me.Controls.Add(Me.ctxtAmount)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmTransactionARAP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accounts Payable Selection"
        CType(Me.ctxtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
