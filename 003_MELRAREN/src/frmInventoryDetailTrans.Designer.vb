<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryDetailTrans
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnEditGrades As GARDENIA.AEButtonWithIcon
    Friend WithEvents lblQuantityWarning As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ctxtAmount As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotalRemaining As System.Windows.Forms.Label
    Friend WithEvents lblQuantityLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTotalQuantity As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInventoryDetailTrans))
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.lblTotalQuantity = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblQuantityLabel = New System.Windows.Forms.Label()
        Me.lblTotalRemaining = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ctxtAmount = New C1.Win.C1Input.C1TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblQuantityWarning = New System.Windows.Forms.Label()
        Me.btnEditGrades = New GARDENIA.AEButtonWithIcon()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.Location = New System.Drawing.Point(555, 285)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 19
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(635, 285)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "&Cancel"
        '
        'cflxMain
        '
        Me.cflxMain.ColumnInfo = "5,0,0,0,0,85,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:100;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:100;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:1" & _
    "00;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.cflxMain.Location = New System.Drawing.Point(8, 74)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 19
        Me.cflxMain.Size = New System.Drawing.Size(598, 178)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 1
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalAmount.Location = New System.Drawing.Point(620, 193)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(88, 20)
        Me.lblTotalAmount.TabIndex = 21
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalQuantity
        '
        Me.lblTotalQuantity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalQuantity.Location = New System.Drawing.Point(620, 116)
        Me.lblTotalQuantity.Name = "lblTotalQuantity"
        Me.lblTotalQuantity.Size = New System.Drawing.Size(88, 20)
        Me.lblTotalQuantity.TabIndex = 22
        Me.lblTotalQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(620, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 20)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Totals:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(620, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Quantity"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(620, 177)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(88, 16)
        Me.lblAmount.TabIndex = 21
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccount
        '
        Me.lblAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAccount.Location = New System.Drawing.Point(8, 12)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(598, 20)
        Me.lblAccount.TabIndex = 22
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(620, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Unit "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQuantityLabel
        '
        Me.lblQuantityLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblQuantityLabel.Location = New System.Drawing.Point(620, 154)
        Me.lblQuantityLabel.Name = "lblQuantityLabel"
        Me.lblQuantityLabel.Size = New System.Drawing.Size(88, 20)
        Me.lblQuantityLabel.TabIndex = 22
        Me.lblQuantityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalRemaining
        '
        Me.lblTotalRemaining.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalRemaining.Location = New System.Drawing.Point(620, 232)
        Me.lblTotalRemaining.Name = "lblTotalRemaining"
        Me.lblTotalRemaining.Size = New System.Drawing.Size(88, 20)
        Me.lblTotalRemaining.TabIndex = 30
        Me.lblTotalRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(619, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Remaining"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtAmount
        '
        Me.ctxtAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtAmount.Location = New System.Drawing.Point(96, 42)
        Me.ctxtAmount.Name = "ctxtAmount"
        Me.ctxtAmount.Size = New System.Drawing.Size(104, 21)
        Me.ctxtAmount.TabIndex = 0
        Me.ctxtAmount.Tag = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 23)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Total amount:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQuantityWarning
        '
        Me.lblQuantityWarning.Location = New System.Drawing.Point(5, 255)
        Me.lblQuantityWarning.Name = "lblQuantityWarning"
        Me.lblQuantityWarning.Size = New System.Drawing.Size(432, 16)
        Me.lblQuantityWarning.TabIndex = 33
        Me.lblQuantityWarning.Text = "Quantities set to 0 will not adjust inventory."
        '
        'btnEditGrades
        '
        Me.btnEditGrades.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEditGrades.Appearance.Options.UseForeColor = True
        Me.btnEditGrades.Location = New System.Drawing.Point(5, 285)
        Me.btnEditGrades.Name = "btnEditGrades"
        Me.btnEditGrades.Size = New System.Drawing.Size(176, 23)
        Me.btnEditGrades.TabIndex = 103
        Me.btnEditGrades.TabStop = False
        Me.btnEditGrades.Text = "&Edit AgriStability Grades..."
        '
        'frmInventoryDetailTrans
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(716, 314)
        Me.Controls.Add(Me.btnEditGrades)
        Me.Controls.Add(Me.lblQuantityWarning)
        Me.Controls.Add(Me.ctxtAmount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTotalRemaining)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.lblTotalQuantity)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblQuantityLabel)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "frmInventoryDetailTrans"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory Detail"
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
