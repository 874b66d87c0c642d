<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGXTransactionEditQuick
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnEditNotes As GARDENIA.AEButtonWithIcon
    Friend WithEvents txtAuditNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblContactLabel1 As System.Windows.Forms.Label
    Friend WithEvents txtReference As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblTotals As System.Windows.Forms.Label
    Friend WithEvents txtDescription As C1.Win.C1Input.C1TextBox
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblDescriptionLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblDateLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblReferenceLabel1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXTransactionEditQuick))
        Me.lblReferenceLabel1 = New System.Windows.Forms.Label()
        Me.lblDateLabel1 = New System.Windows.Forms.Label()
        Me.lblDescriptionLabel1 = New System.Windows.Forms.Label()
        Me.txtReference = New C1.Win.C1Input.C1TextBox()
        Me.txtDescription = New C1.Win.C1Input.C1TextBox()
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.lblTotals = New System.Windows.Forms.Label()
        Me.txtAuditNumber = New System.Windows.Forms.TextBox()
        Me.btnEditNotes = New GARDENIA.AEButtonWithIcon()
        Me.lblContactLabel1 = New System.Windows.Forms.Label()
        Me.txtTransactionDate = New GARDENIA.AEDateEdit()
        Me.txtMemo = New MELRAREN.agxTextBox()
        Me.btnNameAddressSelect = New GARDENIA.AEButtonWithIcon()
        Me.txtNameAddress = New C1.Win.C1Input.C1TextBox()
        Me.chkPrint = New GARDENIA.AECheckEdit()
        Me.lblMemoLabel1 = New MELRAREN.agxLabel()
        Me.pnlReadWrite = New System.Windows.Forms.Panel()
        Me.pnlNameAddress1 = New System.Windows.Forms.Panel()
        Me.lblContact2 = New GARDENIA.AEDataLabel()
        Me.lblDateRWPanel = New GARDENIA.AEDataLabel()
        Me.lblDescriptionRWPanel = New GARDENIA.AEDataLabel()
        Me.pnlReadOnly = New System.Windows.Forms.Panel()
        Me.pnlNameAddress2 = New System.Windows.Forms.Panel()
        Me.lblPrintChequeForLabel = New System.Windows.Forms.Label()
        Me.lblNameAddress = New GARDENIA.AEDataLabel()
        Me.lblMemo = New GARDENIA.AEDataLabel()
        Me.lblMemoLabel2 = New System.Windows.Forms.Label()
        Me.lblContact1 = New GARDENIA.AEDataLabel()
        Me.lblContactLabel2 = New System.Windows.Forms.Label()
        Me.lblReferenceLabel2 = New System.Windows.Forms.Label()
        Me.lblDateLabel2 = New System.Windows.Forms.Label()
        Me.lblDescriptionLabel2 = New System.Windows.Forms.Label()
        Me.lblDescription = New GARDENIA.AEDataLabel()
        Me.lblReference = New GARDENIA.AEDataLabel()
        Me.lblDate = New GARDENIA.AEDataLabel()
        Me.lblDebitTotal = New GARDENIA.AEDataLabel()
        Me.lblCreditTotal = New GARDENIA.AEDataLabel()
        Me.btnViewReceiptImage = New GARDENIA.AEButtonWithIcon()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        CType(Me.txtReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNameAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReadWrite.SuspendLayout()
        Me.pnlNameAddress1.SuspendLayout()
        Me.pnlReadOnly.SuspendLayout()
        Me.pnlNameAddress2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblReferenceLabel1
        '
        Me.lblReferenceLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReferenceLabel1.Location = New System.Drawing.Point(12, 72)
        Me.lblReferenceLabel1.Name = "lblReferenceLabel1"
        Me.lblReferenceLabel1.Size = New System.Drawing.Size(100, 20)
        Me.lblReferenceLabel1.TabIndex = 1
        Me.lblReferenceLabel1.Text = "Reference:"
        Me.lblReferenceLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateLabel1
        '
        Me.lblDateLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateLabel1.Location = New System.Drawing.Point(12, 18)
        Me.lblDateLabel1.Name = "lblDateLabel1"
        Me.lblDateLabel1.Size = New System.Drawing.Size(100, 20)
        Me.lblDateLabel1.TabIndex = 1
        Me.lblDateLabel1.Text = "Date:"
        Me.lblDateLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescriptionLabel1
        '
        Me.lblDescriptionLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescriptionLabel1.Location = New System.Drawing.Point(127, 72)
        Me.lblDescriptionLabel1.Name = "lblDescriptionLabel1"
        Me.lblDescriptionLabel1.Size = New System.Drawing.Size(345, 20)
        Me.lblDescriptionLabel1.TabIndex = 1
        Me.lblDescriptionLabel1.Text = "Description:"
        Me.lblDescriptionLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(12, 95)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(100, 20)
        Me.txtReference.TabIndex = 1
        Me.txtReference.Tag = Nothing
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(127, 95)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(345, 20)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = Nothing
        '
        'cflxMain
        '
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(12, 139)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 19
        Me.cflxMain.Size = New System.Drawing.Size(769, 264)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(706, 463)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(625, 463)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        '
        'lblTotals
        '
        Me.lblTotals.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTotals.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotals.Location = New System.Drawing.Point(461, 418)
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Size = New System.Drawing.Size(91, 19)
        Me.lblTotals.TabIndex = 1
        Me.lblTotals.Text = "Totals:"
        Me.lblTotals.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAuditNumber
        '
        Me.txtAuditNumber.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAuditNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAuditNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuditNumber.Location = New System.Drawing.Point(726, 7)
        Me.txtAuditNumber.Name = "txtAuditNumber"
        Me.txtAuditNumber.ReadOnly = True
        Me.txtAuditNumber.Size = New System.Drawing.Size(56, 16)
        Me.txtAuditNumber.TabIndex = 5008
        Me.txtAuditNumber.TabStop = False
        Me.txtAuditNumber.Text = "#34"
        Me.txtAuditNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEditNotes
        '
        Me.btnEditNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEditNotes.Appearance.Options.UseForeColor = True
        Me.btnEditNotes.Image = My.Resources.Resources.imgNotes
        Me.btnEditNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditNotes.Location = New System.Drawing.Point(11, 458)
        Me.btnEditNotes.Name = "btnEditNotes"
        Me.btnEditNotes.Size = New System.Drawing.Size(28, 28)
        Me.btnEditNotes.TabIndex = 8
        Me.btnEditNotes.TabStop = False
        '
        'lblContactLabel1
        '
        Me.lblContactLabel1.BackColor = System.Drawing.Color.Transparent
        Me.lblContactLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactLabel1.Location = New System.Drawing.Point(127, 18)
        Me.lblContactLabel1.Name = "lblContactLabel1"
        Me.lblContactLabel1.Size = New System.Drawing.Size(345, 20)
        Me.lblContactLabel1.TabIndex = 0
        Me.lblContactLabel1.Text = "Customer:"
        Me.lblContactLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTransactionDate
        '
        Me.txtTransactionDate.AEHelpMessage = Nothing
        Me.txtTransactionDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtTransactionDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtTransactionDate.Location = New System.Drawing.Point(12, 42)
        Me.txtTransactionDate.Name = "txtTransactionDate"
        Me.txtTransactionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Size = New System.Drawing.Size(100, 20)
        Me.txtTransactionDate.TabIndex = 0
        '
        'txtMemo
        '
        Me.txtMemo.agxMaxLength = 32767
        Me.txtMemo.AutoSize = False
        Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtMemo.Location = New System.Drawing.Point(45, 80)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(221, 20)
        Me.txtMemo.TabIndex = 3
        Me.txtMemo.Tag = Nothing
        Me.txtMemo.TextDetached = True
        '
        'btnNameAddressSelect
        '
        Me.btnNameAddressSelect.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNameAddressSelect.Appearance.Options.UseForeColor = True
        Me.btnNameAddressSelect.Image = CType(resources.GetObject("btnNameAddressSelect.Image"), System.Drawing.Image)
        Me.btnNameAddressSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNameAddressSelect.Location = New System.Drawing.Point(272, 27)
        Me.btnNameAddressSelect.Name = "btnNameAddressSelect"
        Me.btnNameAddressSelect.Size = New System.Drawing.Size(22, 22)
        Me.btnNameAddressSelect.TabIndex = 2
        '
        'txtNameAddress
        '
        Me.txtNameAddress.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtNameAddress.Location = New System.Drawing.Point(5, 27)
        Me.txtNameAddress.Multiline = True
        Me.txtNameAddress.Name = "txtNameAddress"
        Me.txtNameAddress.Size = New System.Drawing.Size(261, 38)
        Me.txtNameAddress.TabIndex = 1
        Me.txtNameAddress.Tag = Nothing
        '
        'chkPrint
        '
        Me.chkPrint.EnterMoveNextControl = True
        Me.chkPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkPrint.Location = New System.Drawing.Point(2, 4)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrint.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrint.Properties.Appearance.Options.UseTextOptions = True
        Me.chkPrint.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkPrint.Properties.AutoWidth = True
        Me.chkPrint.Properties.Caption = "!!Print cheque for!!"
        Me.chkPrint.Properties.FullFocusRect = True
        Me.chkPrint.Size = New System.Drawing.Size(115, 19)
        Me.chkPrint.TabIndex = 0
        '
        'lblMemoLabel1
        '
        Me.lblMemoLabel1.agxText = "Memo:"
        Me.lblMemoLabel1.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMemoLabel1.BackColor = System.Drawing.Color.Transparent
        Me.lblMemoLabel1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMemoLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemoLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMemoLabel1.Location = New System.Drawing.Point(3, 80)
        Me.lblMemoLabel1.Name = "lblMemoLabel1"
        Me.lblMemoLabel1.Size = New System.Drawing.Size(42, 20)
        Me.lblMemoLabel1.TabIndex = 42
        Me.lblMemoLabel1.Text = "Memo:"
        Me.lblMemoLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlReadWrite
        '
        Me.pnlReadWrite.Controls.Add(Me.pnlNameAddress1)
        Me.pnlReadWrite.Controls.Add(Me.lblContact2)
        Me.pnlReadWrite.Controls.Add(Me.lblDateLabel1)
        Me.pnlReadWrite.Controls.Add(Me.txtDescription)
        Me.pnlReadWrite.Controls.Add(Me.txtReference)
        Me.pnlReadWrite.Controls.Add(Me.txtTransactionDate)
        Me.pnlReadWrite.Controls.Add(Me.lblContactLabel1)
        Me.pnlReadWrite.Controls.Add(Me.lblDescriptionLabel1)
        Me.pnlReadWrite.Controls.Add(Me.lblReferenceLabel1)
        Me.pnlReadWrite.Controls.Add(Me.lblDateRWPanel)
        Me.pnlReadWrite.Controls.Add(Me.lblDescriptionRWPanel)
        Me.pnlReadWrite.Location = New System.Drawing.Point(0, 0)
        Me.pnlReadWrite.Name = "pnlReadWrite"
        Me.pnlReadWrite.Size = New System.Drawing.Size(790, 131)
        Me.pnlReadWrite.TabIndex = 5009
        '
        'pnlNameAddress1
        '
        Me.pnlNameAddress1.Controls.Add(Me.chkPrint)
        Me.pnlNameAddress1.Controls.Add(Me.btnNameAddressSelect)
        Me.pnlNameAddress1.Controls.Add(Me.txtNameAddress)
        Me.pnlNameAddress1.Controls.Add(Me.txtMemo)
        Me.pnlNameAddress1.Controls.Add(Me.lblMemoLabel1)
        Me.pnlNameAddress1.Location = New System.Drawing.Point(487, 15)
        Me.pnlNameAddress1.Name = "pnlNameAddress1"
        Me.pnlNameAddress1.Size = New System.Drawing.Size(303, 112)
        Me.pnlNameAddress1.TabIndex = 3
        '
        'lblContact2
        '
        Me.lblContact2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblContact2.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblContact2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblContact2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContact2.Location = New System.Drawing.Point(127, 42)
        Me.lblContact2.Name = "lblContact2"
        Me.lblContact2.Size = New System.Drawing.Size(345, 20)
        Me.lblContact2.TabIndex = 44
        '
        'lblDateRWPanel
        '
        Me.lblDateRWPanel.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblDateRWPanel.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblDateRWPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDateRWPanel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateRWPanel.Location = New System.Drawing.Point(12, 42)
        Me.lblDateRWPanel.Name = "lblDateRWPanel"
        Me.lblDateRWPanel.Size = New System.Drawing.Size(100, 20)
        Me.lblDateRWPanel.TabIndex = 46
        Me.lblDateRWPanel.Visible = False
        '
        'lblDescriptionRWPanel
        '
        Me.lblDescriptionRWPanel.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblDescriptionRWPanel.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblDescriptionRWPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDescriptionRWPanel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescriptionRWPanel.Location = New System.Drawing.Point(127, 95)
        Me.lblDescriptionRWPanel.Name = "lblDescriptionRWPanel"
        Me.lblDescriptionRWPanel.Size = New System.Drawing.Size(345, 20)
        Me.lblDescriptionRWPanel.TabIndex = 45
        Me.lblDescriptionRWPanel.Visible = False
        '
        'pnlReadOnly
        '
        Me.pnlReadOnly.Controls.Add(Me.pnlNameAddress2)
        Me.pnlReadOnly.Controls.Add(Me.lblContact1)
        Me.pnlReadOnly.Controls.Add(Me.lblContactLabel2)
        Me.pnlReadOnly.Controls.Add(Me.lblReferenceLabel2)
        Me.pnlReadOnly.Controls.Add(Me.lblDateLabel2)
        Me.pnlReadOnly.Controls.Add(Me.lblDescriptionLabel2)
        Me.pnlReadOnly.Controls.Add(Me.lblDescription)
        Me.pnlReadOnly.Controls.Add(Me.lblReference)
        Me.pnlReadOnly.Controls.Add(Me.lblDate)
        Me.pnlReadOnly.Location = New System.Drawing.Point(0, 0)
        Me.pnlReadOnly.Name = "pnlReadOnly"
        Me.pnlReadOnly.Size = New System.Drawing.Size(790, 131)
        Me.pnlReadOnly.TabIndex = 5010
        '
        'pnlNameAddress2
        '
        Me.pnlNameAddress2.Controls.Add(Me.lblPrintChequeForLabel)
        Me.pnlNameAddress2.Controls.Add(Me.lblNameAddress)
        Me.pnlNameAddress2.Controls.Add(Me.lblMemo)
        Me.pnlNameAddress2.Controls.Add(Me.lblMemoLabel2)
        Me.pnlNameAddress2.Location = New System.Drawing.Point(487, 18)
        Me.pnlNameAddress2.Name = "pnlNameAddress2"
        Me.pnlNameAddress2.Size = New System.Drawing.Size(300, 100)
        Me.pnlNameAddress2.TabIndex = 48
        '
        'lblPrintChequeForLabel
        '
        Me.lblPrintChequeForLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPrintChequeForLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblPrintChequeForLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPrintChequeForLabel.Location = New System.Drawing.Point(1, 0)
        Me.lblPrintChequeForLabel.Name = "lblPrintChequeForLabel"
        Me.lblPrintChequeForLabel.Size = New System.Drawing.Size(292, 20)
        Me.lblPrintChequeForLabel.TabIndex = 44
        Me.lblPrintChequeForLabel.Text = "!Print cheque for:"
        Me.lblPrintChequeForLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNameAddress
        '
        Me.lblNameAddress.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblNameAddress.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblNameAddress.AutoEllipsis = True
        Me.lblNameAddress.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblNameAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNameAddress.Location = New System.Drawing.Point(1, 24)
        Me.lblNameAddress.Name = "lblNameAddress"
        Me.lblNameAddress.Size = New System.Drawing.Size(292, 20)
        Me.lblNameAddress.TabIndex = 47
        '
        'lblMemo
        '
        Me.lblMemo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblMemo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMemo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMemo.Location = New System.Drawing.Point(1, 77)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(292, 20)
        Me.lblMemo.TabIndex = 46
        '
        'lblMemoLabel2
        '
        Me.lblMemoLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblMemoLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMemoLabel2.Location = New System.Drawing.Point(1, 54)
        Me.lblMemoLabel2.Name = "lblMemoLabel2"
        Me.lblMemoLabel2.Size = New System.Drawing.Size(292, 20)
        Me.lblMemoLabel2.TabIndex = 45
        Me.lblMemoLabel2.Text = "!Memo:"
        Me.lblMemoLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact1
        '
        Me.lblContact1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblContact1.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblContact1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblContact1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContact1.Location = New System.Drawing.Point(127, 42)
        Me.lblContact1.Name = "lblContact1"
        Me.lblContact1.Size = New System.Drawing.Size(345, 20)
        Me.lblContact1.TabIndex = 43
        '
        'lblContactLabel2
        '
        Me.lblContactLabel2.BackColor = System.Drawing.Color.Transparent
        Me.lblContactLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblContactLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactLabel2.Location = New System.Drawing.Point(127, 18)
        Me.lblContactLabel2.Name = "lblContactLabel2"
        Me.lblContactLabel2.Size = New System.Drawing.Size(345, 20)
        Me.lblContactLabel2.TabIndex = 32
        Me.lblContactLabel2.Text = "!Customer:"
        Me.lblContactLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReferenceLabel2
        '
        Me.lblReferenceLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblReferenceLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReferenceLabel2.Location = New System.Drawing.Point(12, 72)
        Me.lblReferenceLabel2.Name = "lblReferenceLabel2"
        Me.lblReferenceLabel2.Size = New System.Drawing.Size(100, 20)
        Me.lblReferenceLabel2.TabIndex = 35
        Me.lblReferenceLabel2.Text = "!Reference:"
        Me.lblReferenceLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateLabel2
        '
        Me.lblDateLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblDateLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateLabel2.Location = New System.Drawing.Point(12, 18)
        Me.lblDateLabel2.Name = "lblDateLabel2"
        Me.lblDateLabel2.Size = New System.Drawing.Size(100, 20)
        Me.lblDateLabel2.TabIndex = 36
        Me.lblDateLabel2.Text = "!Date:"
        Me.lblDateLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescriptionLabel2
        '
        Me.lblDescriptionLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblDescriptionLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescriptionLabel2.Location = New System.Drawing.Point(127, 72)
        Me.lblDescriptionLabel2.Name = "lblDescriptionLabel2"
        Me.lblDescriptionLabel2.Size = New System.Drawing.Size(345, 20)
        Me.lblDescriptionLabel2.TabIndex = 37
        Me.lblDescriptionLabel2.Text = "!Description:"
        Me.lblDescriptionLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblDescription.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(127, 95)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(345, 20)
        Me.lblDescription.TabIndex = 40
        '
        'lblReference
        '
        Me.lblReference.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblReference.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblReference.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblReference.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReference.Location = New System.Drawing.Point(12, 95)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(100, 20)
        Me.lblReference.TabIndex = 41
        '
        'lblDate
        '
        Me.lblDate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDate.Location = New System.Drawing.Point(12, 42)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(100, 20)
        Me.lblDate.TabIndex = 42
        '
        'lblDebitTotal
        '
        Me.lblDebitTotal.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.gxCurrency
        Me.lblDebitTotal.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblDebitTotal.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblDebitTotal.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDebitTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDebitTotal.Location = New System.Drawing.Point(558, 418)
        Me.lblDebitTotal.Name = "lblDebitTotal"
        Me.lblDebitTotal.Size = New System.Drawing.Size(98, 20)
        Me.lblDebitTotal.TabIndex = 48
        '
        'lblCreditTotal
        '
        Me.lblCreditTotal.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.gxCurrency
        Me.lblCreditTotal.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditTotal.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblCreditTotal.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblCreditTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCreditTotal.Location = New System.Drawing.Point(659, 418)
        Me.lblCreditTotal.Name = "lblCreditTotal"
        Me.lblCreditTotal.Size = New System.Drawing.Size(98, 20)
        Me.lblCreditTotal.TabIndex = 5011
        '
        'btnViewReceiptImage
        '
        Me.btnViewReceiptImage.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnViewReceiptImage.Appearance.Options.UseForeColor = True
        Me.btnViewReceiptImage.Image = My.Resources.Resources.imgImage
        Me.btnViewReceiptImage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnViewReceiptImage.Location = New System.Drawing.Point(44, 458)
        Me.btnViewReceiptImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnViewReceiptImage.Name = "btnViewReceiptImage"
        Me.btnViewReceiptImage.Size = New System.Drawing.Size(28, 28)
        Me.btnViewReceiptImage.TabIndex = 5023
        Me.btnViewReceiptImage.TabStop = False
        Me.btnViewReceiptImage.Visible = False
        '
        'stpTips
        '
        Me.stpTips.AutomaticDelay = 1000
        Me.stpTips.AutoPopDelay = 5000
        Me.stpTips.BackColor = System.Drawing.Color.Transparent
        Me.stpTips.BackgroundImage = My.Resources.Resources.imgToolTipBackground
        Me.stpTips.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.stpTips.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.stpTips.IsBalloon = True
        Me.stpTips.MaximumWidth = 500
        '
        'frmGXTransactionEditQuick
        '
        Me.AEDialog = True
        Me.AERememberDialogSize = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(792, 496)
        Me.Controls.Add(Me.btnViewReceiptImage)
        Me.Controls.Add(Me.lblCreditTotal)
        Me.Controls.Add(Me.lblDebitTotal)
        Me.Controls.Add(Me.btnEditNotes)
        Me.Controls.Add(Me.txtAuditNumber)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblTotals)
        Me.Controls.Add(Me.pnlReadWrite)
        Me.Controls.Add(Me.pnlReadOnly)
        Me.Name = "frmGXTransactionEditQuick"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quick edit"
        CType(Me.txtReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNameAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReadWrite.ResumeLayout(False)
        Me.pnlNameAddress1.ResumeLayout(False)
        Me.pnlReadOnly.ResumeLayout(False)
        Me.pnlNameAddress2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents txtMemo As MELRAREN.agxTextBox
    Friend WithEvents btnNameAddressSelect As GARDENIA.AEButtonWithIcon
    Friend WithEvents txtNameAddress As C1.Win.C1Input.C1TextBox
    Friend WithEvents chkPrint As GARDENIA.AECheckEdit
    Friend WithEvents lblMemoLabel1 As MELRAREN.agxLabel
    Friend WithEvents pnlReadWrite As System.Windows.Forms.Panel
    Friend WithEvents pnlReadOnly As System.Windows.Forms.Panel
    Friend WithEvents lblNameAddress As GARDENIA.AEDataLabel
    Friend WithEvents lblPrintChequeForLabel As System.Windows.Forms.Label
    Friend WithEvents lblMemoLabel2 As System.Windows.Forms.Label
    Friend WithEvents lblMemo As GARDENIA.AEDataLabel
    Friend WithEvents lblContact1 As GARDENIA.AEDataLabel
    Friend WithEvents lblContactLabel2 As System.Windows.Forms.Label
    Friend WithEvents lblReferenceLabel2 As System.Windows.Forms.Label
    Friend WithEvents lblDateLabel2 As System.Windows.Forms.Label
    Friend WithEvents lblDescriptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents lblDescription As GARDENIA.AEDataLabel
    Friend WithEvents lblReference As GARDENIA.AEDataLabel
    Friend WithEvents lblDate As GARDENIA.AEDataLabel
    Friend WithEvents lblDebitTotal As GARDENIA.AEDataLabel
    Friend WithEvents lblCreditTotal As GARDENIA.AEDataLabel
    Friend WithEvents lblContact2 As GARDENIA.AEDataLabel
    Friend WithEvents pnlNameAddress1 As System.Windows.Forms.Panel
    Friend WithEvents pnlNameAddress2 As System.Windows.Forms.Panel
    Friend WithEvents lblDescriptionRWPanel As GARDENIA.AEDataLabel
    Friend WithEvents lblDateRWPanel As GARDENIA.AEDataLabel
    Friend WithEvents btnViewReceiptImage As GARDENIA.AEButtonWithIcon
    Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip
End Class
