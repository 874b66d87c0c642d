<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionImport
    Inherits MELRAREN.frmBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransactionImport))
        Me.lblBankFile = New System.Windows.Forms.Label()
        Me.filImport = New GARDENIA.AEPickerLabelFile()
        Me.bizBankAccount = New MELRAREN.AEPickerLookupAccount()
        Me.lblStep1Header = New System.Windows.Forms.Label()
        Me.grpStatementInfo = New System.Windows.Forms.GroupBox()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.lblBalanceLabel = New System.Windows.Forms.Label()
        Me.lblTransactions = New System.Windows.Forms.Label()
        Me.lblTransactionsLabel = New System.Windows.Forms.Label()
        Me.lblDateEnd = New System.Windows.Forms.Label()
        Me.lblDateEndLabel = New System.Windows.Forms.Label()
        Me.lblDateStart = New System.Windows.Forms.Label()
        Me.lblDateStartLabel = New System.Windows.Forms.Label()
        Me.lblBankAccount = New System.Windows.Forms.Label()
        Me.flxTransactions = New MELRAREN.agxFlexGrid()
        Me.btnBack = New GARDENIA.AEButton()
        Me.btnNext = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.tbpStep2 = New System.Windows.Forms.TabPage()
        Me.tbpStep1 = New System.Windows.Forms.TabPage()
        Me.tabMain = New System.Windows.Forms.TabControl()
        CType(Me.filImport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStatementInfo.SuspendLayout()
        CType(Me.flxTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep2.SuspendLayout()
        Me.tbpStep1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBankFile
        '
        Me.lblBankFile.AutoSize = True
        Me.lblBankFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankFile.Location = New System.Drawing.Point(22, 162)
        Me.lblBankFile.Name = "lblBankFile"
        Me.lblBankFile.Size = New System.Drawing.Size(248, 15)
        Me.lblBankFile.TabIndex = 1
        Me.lblBankFile.Text = "1.  Choose the Quicken (*.qfx) file to import : "
        '
        'filImport
        '
        Me.filImport.AEInError = False
        Me.filImport.AEValue = ""
        Me.filImport.Location = New System.Drawing.Point(27, 187)
        Me.filImport.Name = "filImport"
        Me.filImport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filImport.Size = New System.Drawing.Size(400, 20)
        Me.filImport.TabIndex = 1
        '
        'bizBankAccount
        '
        Me.bizBankAccount.AEValue = ""
        Me.bizBankAccount.Location = New System.Drawing.Point(25, 256)
        Me.bizBankAccount.Name = "bizBankAccount"
        Me.bizBankAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizBankAccount.Size = New System.Drawing.Size(400, 20)
        Me.bizBankAccount.TabIndex = 2
        '
        'lblStep1Header
        '
        Me.lblStep1Header.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep1Header.Location = New System.Drawing.Point(14, 10)
        Me.lblStep1Header.Name = "lblStep1Header"
        Me.lblStep1Header.Size = New System.Drawing.Size(600, 143)
        Me.lblStep1Header.TabIndex = 32
        Me.lblStep1Header.Text = resources.GetString("lblStep1Header.Text")
        '
        'grpStatementInfo
        '
        Me.grpStatementInfo.Controls.Add(Me.lblBalance)
        Me.grpStatementInfo.Controls.Add(Me.lblBalanceLabel)
        Me.grpStatementInfo.Controls.Add(Me.lblTransactions)
        Me.grpStatementInfo.Controls.Add(Me.lblTransactionsLabel)
        Me.grpStatementInfo.Controls.Add(Me.lblDateEnd)
        Me.grpStatementInfo.Controls.Add(Me.lblDateEndLabel)
        Me.grpStatementInfo.Controls.Add(Me.lblDateStart)
        Me.grpStatementInfo.Controls.Add(Me.lblDateStartLabel)
        Me.grpStatementInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStatementInfo.Location = New System.Drawing.Point(22, 329)
        Me.grpStatementInfo.Name = "grpStatementInfo"
        Me.grpStatementInfo.Size = New System.Drawing.Size(405, 134)
        Me.grpStatementInfo.TabIndex = 31
        Me.grpStatementInfo.TabStop = False
        Me.grpStatementInfo.Text = "Statement information"
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(100, 104)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(296, 24)
        Me.lblBalance.TabIndex = 9
        Me.lblBalance.Text = "Balance"
        '
        'lblBalanceLabel
        '
        Me.lblBalanceLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceLabel.Location = New System.Drawing.Point(6, 104)
        Me.lblBalanceLabel.Name = "lblBalanceLabel"
        Me.lblBalanceLabel.Size = New System.Drawing.Size(94, 24)
        Me.lblBalanceLabel.TabIndex = 8
        Me.lblBalanceLabel.Text = "Balance:"
        Me.lblBalanceLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTransactions
        '
        Me.lblTransactions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransactions.Location = New System.Drawing.Point(100, 77)
        Me.lblTransactions.Name = "lblTransactions"
        Me.lblTransactions.Size = New System.Drawing.Size(296, 24)
        Me.lblTransactions.TabIndex = 7
        Me.lblTransactions.Text = "Transactions"
        '
        'lblTransactionsLabel
        '
        Me.lblTransactionsLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransactionsLabel.Location = New System.Drawing.Point(6, 77)
        Me.lblTransactionsLabel.Name = "lblTransactionsLabel"
        Me.lblTransactionsLabel.Size = New System.Drawing.Size(94, 24)
        Me.lblTransactionsLabel.TabIndex = 6
        Me.lblTransactionsLabel.Text = "Transactions:"
        Me.lblTransactionsLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDateEnd
        '
        Me.lblDateEnd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateEnd.Location = New System.Drawing.Point(100, 50)
        Me.lblDateEnd.Name = "lblDateEnd"
        Me.lblDateEnd.Size = New System.Drawing.Size(296, 24)
        Me.lblDateEnd.TabIndex = 5
        Me.lblDateEnd.Text = "Date End"
        '
        'lblDateEndLabel
        '
        Me.lblDateEndLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateEndLabel.Location = New System.Drawing.Point(6, 50)
        Me.lblDateEndLabel.Name = "lblDateEndLabel"
        Me.lblDateEndLabel.Size = New System.Drawing.Size(94, 24)
        Me.lblDateEndLabel.TabIndex = 4
        Me.lblDateEndLabel.Text = "To:"
        Me.lblDateEndLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDateStart
        '
        Me.lblDateStart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateStart.Location = New System.Drawing.Point(100, 23)
        Me.lblDateStart.Name = "lblDateStart"
        Me.lblDateStart.Size = New System.Drawing.Size(296, 24)
        Me.lblDateStart.TabIndex = 3
        Me.lblDateStart.Text = "Date Started"
        '
        'lblDateStartLabel
        '
        Me.lblDateStartLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateStartLabel.Location = New System.Drawing.Point(6, 23)
        Me.lblDateStartLabel.Name = "lblDateStartLabel"
        Me.lblDateStartLabel.Size = New System.Drawing.Size(94, 24)
        Me.lblDateStartLabel.TabIndex = 2
        Me.lblDateStartLabel.Text = "From:"
        Me.lblDateStartLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBankAccount
        '
        Me.lblBankAccount.AutoSize = True
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.Location = New System.Drawing.Point(22, 229)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(336, 15)
        Me.lblBankAccount.TabIndex = 28
        Me.lblBankAccount.Text = "2.  Choose the bank account associated with this statement:"
        '
        'flxTransactions
        '
        Me.flxTransactions.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxTransactions.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxTransactions.ColumnInfo = "10,1,0,0,0,85,Columns:"
        Me.flxTransactions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flxTransactions.Location = New System.Drawing.Point(12, 12)
        Me.flxTransactions.Name = "flxTransactions"
        Me.flxTransactions.Rows.DefaultSize = 19
        Me.flxTransactions.Size = New System.Drawing.Size(606, 491)
        Me.flxTransactions.StyleInfo = resources.GetString("flxTransactions.StyleInfo")
        Me.flxTransactions.TabIndex = 0
        '
        'btnBack
        '
        Me.btnBack.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBack.Appearance.Options.UseForeColor = True
        Me.btnBack.Location = New System.Drawing.Point(378, 523)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 2
        Me.btnBack.Text = "&Back"
        '
        'btnNext
        '
        Me.btnNext.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Appearance.Options.UseForeColor = True
        Me.btnNext.Location = New System.Drawing.Point(459, 523)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = "&Next"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(540, 523)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        '
        'tbpStep2
        '
        Me.tbpStep2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep2.Controls.Add(Me.flxTransactions)
        Me.tbpStep2.Location = New System.Drawing.Point(4, 22)
        Me.tbpStep2.Name = "tbpStep2"
        Me.tbpStep2.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpStep2.Size = New System.Drawing.Size(627, 514)
        Me.tbpStep2.TabIndex = 1
        Me.tbpStep2.Text = "Step 2"
        '
        'tbpStep1
        '
        Me.tbpStep1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep1.Controls.Add(Me.filImport)
        Me.tbpStep1.Controls.Add(Me.bizBankAccount)
        Me.tbpStep1.Controls.Add(Me.lblStep1Header)
        Me.tbpStep1.Controls.Add(Me.grpStatementInfo)
        Me.tbpStep1.Controls.Add(Me.lblBankAccount)
        Me.tbpStep1.Controls.Add(Me.lblBankFile)
        Me.tbpStep1.Location = New System.Drawing.Point(4, 22)
        Me.tbpStep1.Name = "tbpStep1"
        Me.tbpStep1.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpStep1.Size = New System.Drawing.Size(627, 514)
        Me.tbpStep1.TabIndex = 0
        Me.tbpStep1.Text = "Step 1"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpStep1)
        Me.tabMain.Controls.Add(Me.tbpStep2)
        Me.tabMain.Location = New System.Drawing.Point(-6, -23)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(635, 540)
        Me.tabMain.TabIndex = 0
        Me.tabMain.TabStop = False
        '
        'frmTransactionImport
        '
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(624, 552)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "frmTransactionImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Import from Bank"
        CType(Me.filImport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStatementInfo.ResumeLayout(False)
        CType(Me.flxTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep2.ResumeLayout(False)
        Me.tbpStep1.ResumeLayout(False)
        Me.tbpStep1.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flxTransactions As agxFlexGrid
    Friend WithEvents lblBankFile As System.Windows.Forms.Label
    Friend WithEvents btnBack As GARDENIA.AEButton
    Friend WithEvents btnNext As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents lblBankAccount As System.Windows.Forms.Label
    Friend WithEvents grpStatementInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateEndLabel As System.Windows.Forms.Label
    Friend WithEvents lblDateStart As System.Windows.Forms.Label
    Friend WithEvents lblDateStartLabel As System.Windows.Forms.Label
    Friend WithEvents lblDateEnd As System.Windows.Forms.Label
    Friend WithEvents lblBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents lblTransactions As System.Windows.Forms.Label
    Friend WithEvents lblTransactionsLabel As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents lblStep1Header As System.Windows.Forms.Label
    Friend WithEvents bizBankAccount As AEPickerLookupAccount
    Friend WithEvents filImport As GARDENIA.AEPickerLabelFile
    Friend WithEvents tbpStep2 As System.Windows.Forms.TabPage
    Friend WithEvents tbpStep1 As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
End Class
