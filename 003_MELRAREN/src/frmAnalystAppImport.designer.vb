<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalystAppImport
    Inherits MELRAREN.frmBase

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

    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents btnGetTransactions As GARDENIA.AEButton
    Friend WithEvents btnImportRecPay As GARDENIA.AEButton
    Friend WithEvents btnImportCash As GARDENIA.AEButton
    Friend WithEvents btnSetImageFolder As GARDENIA.AEButton
    Friend WithEvents lblNotes As C1.Win.C1InputPanel.InputLabel
    Friend WithEvents hdrNotes As C1.Win.C1InputPanel.InputGroupHeader
    Friend WithEvents inpReceiptImage As C1.Win.C1InputPanel.InputImage
    Friend WithEvents hdrReceiptImage As C1.Win.C1InputPanel.InputGroupHeader
    Friend WithEvents C1InputPanel1 As C1.Win.C1InputPanel.C1InputPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalystAppImport))
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnGetTransactions = New GARDENIA.AEButton()
        Me.btnSetImageFolder = New GARDENIA.AEButton()
        Me.C1InputPanel1 = New C1.Win.C1InputPanel.C1InputPanel()
        Me.hdrNotes = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.lblNotes = New C1.Win.C1InputPanel.InputLabel()
        Me.hdrReceiptImage = New C1.Win.C1InputPanel.InputGroupHeader()
        Me.inpReceiptImage = New C1.Win.C1InputPanel.InputImage()
        Me.btnImportRecPay = New GARDENIA.AEButton()
        Me.btnImportCash = New GARDENIA.AEButton()
        Me.flxMain = New MELRAREN.agxFlexGrid()
        CType(Me.C1InputPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(775, 492)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 24)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "!!&Close"
        '
        'btnGetTransactions
        '
        Me.btnGetTransactions.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGetTransactions.Appearance.Options.UseForeColor = True
        Me.btnGetTransactions.Location = New System.Drawing.Point(7, 493)
        Me.btnGetTransactions.Name = "btnGetTransactions"
        Me.btnGetTransactions.Size = New System.Drawing.Size(187, 23)
        Me.btnGetTransactions.TabIndex = 4
        Me.btnGetTransactions.Text = "!!&Download Transactions"
        '
        'btnSetImageFolder
        '
        Me.btnSetImageFolder.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSetImageFolder.Appearance.Options.UseForeColor = True
        Me.btnSetImageFolder.Location = New System.Drawing.Point(200, 493)
        Me.btnSetImageFolder.Name = "btnSetImageFolder"
        Me.btnSetImageFolder.Size = New System.Drawing.Size(187, 23)
        Me.btnSetImageFolder.TabIndex = 5
        Me.btnSetImageFolder.Text = "!!Set Images Folder"
        '
        'C1InputPanel1
        '
        Me.C1InputPanel1.BorderThickness = 1
        Me.C1InputPanel1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1InputPanel1.Items.Add(Me.hdrNotes)
        Me.C1InputPanel1.Items.Add(Me.lblNotes)
        Me.C1InputPanel1.Items.Add(Me.hdrReceiptImage)
        Me.C1InputPanel1.Items.Add(Me.inpReceiptImage)
        Me.C1InputPanel1.Location = New System.Drawing.Point(568, 10)
        Me.C1InputPanel1.Name = "C1InputPanel1"
        Me.C1InputPanel1.Size = New System.Drawing.Size(306, 380)
        Me.C1InputPanel1.TabIndex = 313
        Me.C1InputPanel1.VisualStyle = C1.Win.C1InputPanel.VisualStyle.Custom
        '
        'hdrNotes
        '
        Me.hdrNotes.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.hdrNotes.Name = "hdrNotes"
        Me.hdrNotes.Text = "!!Notes"
        '
        'lblNotes
        '
        Me.lblNotes.Height = 88
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lblNotes.Width = 290
        '
        'hdrReceiptImage
        '
        Me.hdrReceiptImage.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.hdrReceiptImage.Name = "hdrReceiptImage"
        Me.hdrReceiptImage.Text = "!!Receipt Image (double-click to see larger)"
        '
        'inpReceiptImage
        '
        Me.inpReceiptImage.Height = 229
        Me.inpReceiptImage.ImageAlign = C1.Win.C1InputPanel.InputImageAlignment.MiddleCenter
        Me.inpReceiptImage.Name = "inpReceiptImage"
        Me.inpReceiptImage.Padding = New System.Windows.Forms.Padding(2, 8, 2, 2)
        Me.inpReceiptImage.Width = 286
        '
        'btnImportRecPay
        '
        Me.btnImportRecPay.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnImportRecPay.Appearance.Options.UseForeColor = True
        Me.btnImportRecPay.Location = New System.Drawing.Point(601, 424)
        Me.btnImportRecPay.Name = "btnImportRecPay"
        Me.btnImportRecPay.Size = New System.Drawing.Size(243, 24)
        Me.btnImportRecPay.TabIndex = 2
        Me.btnImportRecPay.Text = "!!import as Payable"
        '
        'btnImportCash
        '
        Me.btnImportCash.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnImportCash.Appearance.Options.UseForeColor = True
        Me.btnImportCash.Location = New System.Drawing.Point(601, 396)
        Me.btnImportCash.Name = "btnImportCash"
        Me.btnImportCash.Size = New System.Drawing.Size(243, 24)
        Me.btnImportCash.TabIndex = 1
        Me.btnImportCash.Text = "!!&Import as Withdrawal"
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(8, 10)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(552, 438)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 0
        '
        'frmAnalystAppImport
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(882, 522)
        Me.Controls.Add(Me.btnImportRecPay)
        Me.Controls.Add(Me.btnImportCash)
        Me.Controls.Add(Me.C1InputPanel1)
        Me.Controls.Add(Me.btnSetImageFolder)
        Me.Controls.Add(Me.btnGetTransactions)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "frmAnalystAppImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!AgExpert Analyst App Import Wizard"
        CType(Me.C1InputPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
