Partial Class frmTransactionEdit
    Inherits MELRAREN.frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransactionEdit))
        Me.lblDocType = New System.Windows.Forms.Label()
        Me.btnEdit = New GARDENIA.AEButtonWithIcon()
        Me.btnRecap = New GARDENIA.AEButton()
        Me.btnDone = New GARDENIA.AEButton()
        Me.lblNameAddress = New System.Windows.Forms.Label()
        Me.lblAcctNo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTransDate = New System.Windows.Forms.Label()
        Me.chkPrint = New GARDENIA.AECheckEdit()
        Me.ctxtAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTransNo = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.ctxtNameAddress = New C1.Win.C1Input.C1TextBox()
        Me.btnNameAddressSelect = New GARDENIA.AEButtonWithIcon()
        Me.lblSumGSTAmt = New System.Windows.Forms.Label()
        Me.lblSumGST = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblBalanced = New System.Windows.Forms.Label()
        Me.lblBankAccount = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.pnlDetail = New System.Windows.Forms.Panel()
        Me.lblTdUnits = New System.Windows.Forms.Label()
        Me.btnTdAccount = New GARDENIA.AEButtonWithIcon()
        Me.pnlDetailColor = New System.Windows.Forms.Panel()
        Me.picTdMarker = New System.Windows.Forms.PictureBox()
        Me.txtDetailTabOff = New System.Windows.Forms.TextBox()
        Me.lblSumPST = New System.Windows.Forms.Label()
        Me.lblSumPSTAmt = New System.Windows.Forms.Label()
        Me.txtAuditNumber = New System.Windows.Forms.TextBox()
        Me.tmrFocus = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlNameAddress = New DevExpress.XtraEditors.PanelControl()
        Me.txtMemo = New MELRAREN.agxTextBox()
        Me.lblMemo = New MELRAREN.agxLabel()
        Me.btnMemorizeAdd = New GARDENIA.AEButtonWithIcon()
        Me.btnMemorizeLoad = New GARDENIA.AEButtonWithIcon()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.btnEditNotes = New GARDENIA.AEButtonWithIcon()
        Me.txtTransactionDate = New GARDENIA.AEDateEdit()
        Me.bizContact = New MELRAREN.AEPickerLookupContact()
        Me.bizBankAccount = New MELRAREN.AEPickerLookupAccount()
        Me.cboTransactionType = New GARDENIA.AEDropDownString()
        Me.cboDescription = New GARDENIA.AEMemorized()
        Me.cboReference = New GARDENIA.AEMemorizedIncrement()
        Me.btnViewReceiptImage = New GARDENIA.AEButtonWithIcon()
        Me.flwButtons = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.chkPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNameAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetail.SuspendLayout()
        CType(Me.picTdMarker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pnlNameAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNameAddress.SuspendLayout()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTransactionType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDocType
        '
        Me.lblDocType.BackColor = System.Drawing.Color.Transparent
        Me.lblDocType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDocType.Location = New System.Drawing.Point(10, 10)
        Me.lblDocType.Name = "lblDocType"
        Me.lblDocType.Size = New System.Drawing.Size(100, 18)
        Me.lblDocType.TabIndex = 0
        Me.lblDocType.Text = "Transaction type:"
        Me.lblDocType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.Image = My.Resources.Resources.imgEditReverseTransactions
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(66, 3)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(28, 28)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.TabStop = False
        Me.stpTips.SetToolTip(Me.btnEdit, resources.GetString("btnEdit.ToolTip"))
        '
        'btnRecap
        '
        Me.btnRecap.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecap.Appearance.Options.UseForeColor = True
        Me.btnRecap.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecap.Location = New System.Drawing.Point(742, 495)
        Me.btnRecap.Name = "btnRecap"
        Me.btnRecap.Size = New System.Drawing.Size(75, 23)
        Me.btnRecap.TabIndex = 5000
        Me.btnRecap.TabStop = False
        Me.btnRecap.Text = "!!Rec&ap!!"
        '
        'btnDone
        '
        Me.btnDone.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDone.Appearance.Options.UseForeColor = True
        Me.btnDone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDone.Location = New System.Drawing.Point(823, 495)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.TabIndex = 5001
        Me.btnDone.Text = "!!&Close!!"
        '
        'lblNameAddress
        '
        Me.lblNameAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNameAddress.Location = New System.Drawing.Point(8, 8)
        Me.lblNameAddress.Name = "lblNameAddress"
        Me.lblNameAddress.Size = New System.Drawing.Size(144, 48)
        Me.lblNameAddress.TabIndex = 0
        '
        'lblAcctNo
        '
        Me.lblAcctNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAcctNo.Location = New System.Drawing.Point(8, 8)
        Me.lblAcctNo.Name = "lblAcctNo"
        Me.lblAcctNo.Size = New System.Drawing.Size(176, 23)
        Me.lblAcctNo.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 23)
        Me.Label2.TabIndex = 0
        '
        'lblTransDate
        '
        Me.lblTransDate.BackColor = System.Drawing.Color.Transparent
        Me.lblTransDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransDate.Location = New System.Drawing.Point(10, 81)
        Me.lblTransDate.Name = "lblTransDate"
        Me.lblTransDate.Size = New System.Drawing.Size(100, 18)
        Me.lblTransDate.TabIndex = 34
        Me.lblTransDate.Text = "!!Date:!!"
        Me.lblTransDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPrint
        '
        Me.chkPrint.EnterMoveNextControl = True
        Me.chkPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkPrint.Location = New System.Drawing.Point(8, 10)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrint.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrint.Properties.Appearance.Options.UseTextOptions = True
        Me.chkPrint.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkPrint.Properties.AutoWidth = True
        Me.chkPrint.Properties.Caption = "!!Print cheque for!!"
        Me.chkPrint.Properties.FullFocusRect = True
        Me.chkPrint.Size = New System.Drawing.Size(115, 19)
        Me.chkPrint.TabIndex = 0
        '
        'ctxtAmount
        '
        Me.ctxtAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtAmount.Location = New System.Drawing.Point(513, 151)
        Me.ctxtAmount.Name = "ctxtAmount"
        Me.ctxtAmount.Size = New System.Drawing.Size(97, 20)
        Me.ctxtAmount.TabIndex = 7
        Me.ctxtAmount.Tag = Nothing
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(164, 130)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(276, 18)
        Me.lblDescription.TabIndex = 41
        Me.lblDescription.Text = "Description:"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTransNo
        '
        Me.lblTransNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTransNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransNo.Location = New System.Drawing.Point(10, 130)
        Me.lblTransNo.Name = "lblTransNo"
        Me.lblTransNo.Size = New System.Drawing.Size(100, 18)
        Me.lblTransNo.TabIndex = 40
        Me.lblTransNo.Text = "!!Reference:!!"
        Me.lblTransNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAmount.Location = New System.Drawing.Point(510, 130)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(100, 18)
        Me.lblAmount.TabIndex = 42
        Me.lblAmount.Text = "!!Total:!!"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtNameAddress
        '
        Me.ctxtNameAddress.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtNameAddress.Location = New System.Drawing.Point(11, 35)
        Me.ctxtNameAddress.Multiline = True
        Me.ctxtNameAddress.Name = "ctxtNameAddress"
        Me.ctxtNameAddress.Size = New System.Drawing.Size(239, 62)
        Me.ctxtNameAddress.TabIndex = 3
        Me.ctxtNameAddress.Tag = Nothing
        '
        'btnNameAddressSelect
        '
        Me.btnNameAddressSelect.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNameAddressSelect.Appearance.Options.UseForeColor = True
        Me.btnNameAddressSelect.Image = CType(resources.GetObject("btnNameAddressSelect.Image"), System.Drawing.Image)
        Me.btnNameAddressSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNameAddressSelect.Location = New System.Drawing.Point(228, 7)
        Me.btnNameAddressSelect.Name = "btnNameAddressSelect"
        Me.btnNameAddressSelect.Size = New System.Drawing.Size(22, 22)
        Me.btnNameAddressSelect.TabIndex = 1
        '
        'lblSumGSTAmt
        '
        Me.lblSumGSTAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lblSumGSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumGSTAmt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumGSTAmt.ForeColor = System.Drawing.Color.DimGray
        Me.lblSumGSTAmt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSumGSTAmt.Location = New System.Drawing.Point(122, 4)
        Me.lblSumGSTAmt.Name = "lblSumGSTAmt"
        Me.lblSumGSTAmt.Size = New System.Drawing.Size(104, 20)
        Me.lblSumGSTAmt.TabIndex = 82
        Me.lblSumGSTAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumGST
        '
        Me.lblSumGST.BackColor = System.Drawing.Color.Transparent
        Me.lblSumGST.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumGST.ForeColor = System.Drawing.Color.DimGray
        Me.lblSumGST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSumGST.Location = New System.Drawing.Point(4, 4)
        Me.lblSumGST.Name = "lblSumGST"
        Me.lblSumGST.Size = New System.Drawing.Size(117, 20)
        Me.lblSumGST.TabIndex = 81
        Me.lblSumGST.Text = "!!Total GST:!!"
        Me.lblSumGST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 23)
        Me.Label8.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(176, 23)
        Me.Label10.TabIndex = 0
        '
        'cflxMain
        '
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.cflxMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cflxMain.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.cflxMain.Location = New System.Drawing.Point(10, 199)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 19
        Me.cflxMain.Size = New System.Drawing.Size(876, 21)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 11
        Me.cflxMain.TabStop = False
        '
        'lblBalanced
        '
        Me.lblBalanced.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblBalanced.ForeColor = System.Drawing.Color.SeaGreen
        Me.lblBalanced.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBalanced.Location = New System.Drawing.Point(9, 424)
        Me.lblBalanced.Name = "lblBalanced"
        Me.lblBalanced.Size = New System.Drawing.Size(314, 39)
        Me.lblBalanced.TabIndex = 93
        Me.lblBalanced.Text = "!!This document is out of balance by:!!"
        '
        'lblBankAccount
        '
        Me.lblBankAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBankAccount.Location = New System.Drawing.Point(165, 11)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(275, 18)
        Me.lblBankAccount.TabIndex = 98
        Me.lblBankAccount.Text = "!!Bank account:!!"
        Me.lblBankAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.Transparent
        Me.lblContact.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContact.Location = New System.Drawing.Point(164, 81)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(349, 18)
        Me.lblContact.TabIndex = 102
        Me.lblContact.Text = "!!Card:!!"
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDetail
        '
        Me.pnlDetail.AutoScroll = True
        Me.pnlDetail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlDetail.Controls.Add(Me.lblTdUnits)
        Me.pnlDetail.Controls.Add(Me.btnTdAccount)
        Me.pnlDetail.Controls.Add(Me.pnlDetailColor)
        Me.pnlDetail.Controls.Add(Me.picTdMarker)
        Me.pnlDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDetail.Location = New System.Drawing.Point(2, 221)
        Me.pnlDetail.Name = "pnlDetail"
        Me.pnlDetail.Size = New System.Drawing.Size(900, 195)
        Me.pnlDetail.TabIndex = 100
        '
        'lblTdUnits
        '
        Me.lblTdUnits.AutoSize = True
        Me.lblTdUnits.BackColor = System.Drawing.Color.LightYellow
        Me.lblTdUnits.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTdUnits.Location = New System.Drawing.Point(888, 64)
        Me.lblTdUnits.Name = "lblTdUnits"
        Me.lblTdUnits.Size = New System.Drawing.Size(38, 13)
        Me.lblTdUnits.TabIndex = 5004
        Me.lblTdUnits.Text = "Label1"
        Me.lblTdUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTdUnits.Visible = False
        '
        'btnTdAccount
        '
        Me.btnTdAccount.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTdAccount.Appearance.Options.UseForeColor = True
        Me.btnTdAccount.Location = New System.Drawing.Point(880, 32)
        Me.btnTdAccount.Name = "btnTdAccount"
        Me.btnTdAccount.Size = New System.Drawing.Size(18, 20)
        Me.btnTdAccount.TabIndex = 5003
        Me.btnTdAccount.TabStop = False
        '
        'pnlDetailColor
        '
        Me.pnlDetailColor.AutoScroll = True
        Me.pnlDetailColor.BackColor = System.Drawing.Color.LightGray
        Me.pnlDetailColor.Location = New System.Drawing.Point(8, 0)
        Me.pnlDetailColor.Name = "pnlDetailColor"
        Me.pnlDetailColor.Size = New System.Drawing.Size(875, 194)
        Me.pnlDetailColor.TabIndex = 148
        '
        'picTdMarker
        '
        Me.picTdMarker.Image = CType(resources.GetObject("picTdMarker.Image"), System.Drawing.Image)
        Me.picTdMarker.Location = New System.Drawing.Point(888, 8)
        Me.picTdMarker.Name = "picTdMarker"
        Me.picTdMarker.Size = New System.Drawing.Size(7, 20)
        Me.picTdMarker.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTdMarker.TabIndex = 5002
        Me.picTdMarker.TabStop = False
        '
        'txtDetailTabOff
        '
        Me.txtDetailTabOff.Location = New System.Drawing.Point(-100, -100)
        Me.txtDetailTabOff.Name = "txtDetailTabOff"
        Me.txtDetailTabOff.Size = New System.Drawing.Size(24, 20)
        Me.txtDetailTabOff.TabIndex = 4999
        '
        'lblSumPST
        '
        Me.lblSumPST.BackColor = System.Drawing.Color.Transparent
        Me.lblSumPST.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumPST.ForeColor = System.Drawing.Color.DimGray
        Me.lblSumPST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSumPST.Location = New System.Drawing.Point(4, 27)
        Me.lblSumPST.Name = "lblSumPST"
        Me.lblSumPST.Size = New System.Drawing.Size(117, 20)
        Me.lblSumPST.TabIndex = 5005
        Me.lblSumPST.Text = "!!Total PST:!!"
        Me.lblSumPST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumPSTAmt
        '
        Me.lblSumPSTAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lblSumPSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumPSTAmt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumPSTAmt.ForeColor = System.Drawing.Color.DimGray
        Me.lblSumPSTAmt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSumPSTAmt.Location = New System.Drawing.Point(122, 27)
        Me.lblSumPSTAmt.Name = "lblSumPSTAmt"
        Me.lblSumPSTAmt.Size = New System.Drawing.Size(104, 20)
        Me.lblSumPSTAmt.TabIndex = 5006
        Me.lblSumPSTAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAuditNumber
        '
        Me.txtAuditNumber.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAuditNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAuditNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuditNumber.Location = New System.Drawing.Point(843, 6)
        Me.txtAuditNumber.Name = "txtAuditNumber"
        Me.txtAuditNumber.ReadOnly = True
        Me.txtAuditNumber.Size = New System.Drawing.Size(56, 14)
        Me.txtAuditNumber.TabIndex = 5007
        Me.txtAuditNumber.TabStop = False
        Me.txtAuditNumber.Text = "#34"
        Me.txtAuditNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblSumGST)
        Me.Panel1.Controls.Add(Me.lblSumGSTAmt)
        Me.Panel1.Controls.Add(Me.lblSumPSTAmt)
        Me.Panel1.Controls.Add(Me.lblSumPST)
        Me.Panel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(660, 416)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(230, 51)
        Me.Panel1.TabIndex = 148
        '
        'pnlNameAddress
        '
        Me.pnlNameAddress.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlNameAddress.Appearance.Options.UseBackColor = True
        Me.pnlNameAddress.Controls.Add(Me.txtMemo)
        Me.pnlNameAddress.Controls.Add(Me.btnNameAddressSelect)
        Me.pnlNameAddress.Controls.Add(Me.ctxtNameAddress)
        Me.pnlNameAddress.Controls.Add(Me.chkPrint)
        Me.pnlNameAddress.Controls.Add(Me.lblMemo)
        Me.pnlNameAddress.Location = New System.Drawing.Point(625, 32)
        Me.pnlNameAddress.LookAndFeel.SkinName = "Office 2013 Light Gray"
        Me.pnlNameAddress.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlNameAddress.Name = "pnlNameAddress"
        Me.pnlNameAddress.Size = New System.Drawing.Size(260, 139)
        Me.pnlNameAddress.TabIndex = 8
        '
        'txtMemo
        '
        Me.txtMemo.agxMaxLength = 32767
        Me.txtMemo.AutoSize = False
        Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtMemo.Location = New System.Drawing.Point(63, 107)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(187, 20)
        Me.txtMemo.TabIndex = 4
        Me.txtMemo.Tag = Nothing
        Me.txtMemo.TextDetached = True
        '
        'lblMemo
        '
        Me.lblMemo.agxText = "!!Memo:!!"
        Me.lblMemo.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMemo.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMemo.Location = New System.Drawing.Point(10, 106)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(56, 21)
        Me.lblMemo.TabIndex = 42
        Me.lblMemo.Text = "!!Memo:!!"
        Me.lblMemo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMemorizeAdd
        '
        Me.btnMemorizeAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnMemorizeAdd.Appearance.Options.UseForeColor = True
        Me.btnMemorizeAdd.Image = My.Resources.Resources.imgMemorizedAdd
        Me.btnMemorizeAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMemorizeAdd.Location = New System.Drawing.Point(98, 3)
        Me.btnMemorizeAdd.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMemorizeAdd.Name = "btnMemorizeAdd"
        Me.btnMemorizeAdd.Size = New System.Drawing.Size(28, 28)
        Me.btnMemorizeAdd.TabIndex = 5008
        Me.btnMemorizeAdd.TabStop = False
        Me.stpTips.SetToolTip(Me.btnMemorizeAdd, resources.GetString("btnMemorizeAdd.ToolTip"))
        '
        'btnMemorizeLoad
        '
        Me.btnMemorizeLoad.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnMemorizeLoad.Appearance.Options.UseForeColor = True
        Me.btnMemorizeLoad.Image = My.Resources.Resources.imgMemorizedLoad
        Me.btnMemorizeLoad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMemorizeLoad.Location = New System.Drawing.Point(130, 3)
        Me.btnMemorizeLoad.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMemorizeLoad.Name = "btnMemorizeLoad"
        Me.btnMemorizeLoad.Size = New System.Drawing.Size(28, 28)
        Me.btnMemorizeLoad.TabIndex = 5009
        Me.btnMemorizeLoad.TabStop = False
        Me.stpTips.SetToolTip(Me.btnMemorizeLoad, resources.GetString("btnMemorizeLoad.ToolTip"))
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
        'btnEditNotes
        '
        Me.btnEditNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEditNotes.Appearance.Options.UseForeColor = True
        Me.btnEditNotes.Image = My.Resources.Resources.imgNotes
        Me.btnEditNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditNotes.Location = New System.Drawing.Point(2, 3)
        Me.btnEditNotes.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnEditNotes.Name = "btnEditNotes"
        Me.btnEditNotes.Size = New System.Drawing.Size(28, 28)
        Me.btnEditNotes.TabIndex = 5021
        Me.btnEditNotes.TabStop = False
        '
        'txtTransactionDate
        '
        Me.txtTransactionDate.AEHelpMessage = Nothing
        Me.txtTransactionDate.AEValue = New Date(CType(0, Long))
        Me.txtTransactionDate.EditValue = Nothing
        Me.txtTransactionDate.Location = New System.Drawing.Point(10, 102)
        Me.txtTransactionDate.Name = "txtTransactionDate"
        Me.txtTransactionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTransactionDate.Size = New System.Drawing.Size(100, 20)
        Me.txtTransactionDate.TabIndex = 2
        '
        'bizContact
        '
        Me.bizContact.AEValue = ""
        Me.bizContact.Location = New System.Drawing.Point(165, 102)
        Me.bizContact.Name = "bizContact"
        Me.bizContact.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizContact.Size = New System.Drawing.Size(337, 20)
        Me.bizContact.TabIndex = 3
        '
        'bizBankAccount
        '
        Me.bizBankAccount.AEValue = ""
        Me.bizBankAccount.Location = New System.Drawing.Point(165, 32)
        Me.bizBankAccount.Name = "bizBankAccount"
        Me.bizBankAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizBankAccount.Size = New System.Drawing.Size(337, 20)
        Me.bizBankAccount.TabIndex = 1
        '
        'cboTransactionType
        '
        Me.cboTransactionType.EditValue = ""
        Me.cboTransactionType.Location = New System.Drawing.Point(10, 32)
        Me.cboTransactionType.Name = "cboTransactionType"
        Me.cboTransactionType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTransactionType.Size = New System.Drawing.Size(146, 20)
        Me.cboTransactionType.TabIndex = 0
        '
        'cboDescription
        '
        Me.cboDescription.AEValue = Nothing
        Me.cboDescription.Location = New System.Drawing.Point(165, 151)
        Me.cboDescription.Name = "cboDescription"
        Me.cboDescription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDescription.Size = New System.Drawing.Size(337, 20)
        Me.cboDescription.TabIndex = 5
        '
        'cboReference
        '
        Me.cboReference.AEValue = Nothing
        Me.cboReference.Location = New System.Drawing.Point(10, 151)
        Me.cboReference.Name = "cboReference"
        Me.cboReference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReference.Size = New System.Drawing.Size(146, 20)
        Me.cboReference.TabIndex = 4
        '
        'btnViewReceiptImage
        '
        Me.btnViewReceiptImage.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnViewReceiptImage.Appearance.Options.UseForeColor = True
        Me.btnViewReceiptImage.Image = My.Resources.Resources.imgImage
        Me.btnViewReceiptImage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnViewReceiptImage.Location = New System.Drawing.Point(34, 3)
        Me.btnViewReceiptImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnViewReceiptImage.Name = "btnViewReceiptImage"
        Me.btnViewReceiptImage.Size = New System.Drawing.Size(28, 28)
        Me.btnViewReceiptImage.TabIndex = 5022
        Me.btnViewReceiptImage.TabStop = False
        Me.btnViewReceiptImage.Visible = False
        '
        'flwButtons
        '
        Me.flwButtons.Controls.Add(Me.btnEditNotes)
        Me.flwButtons.Controls.Add(Me.btnViewReceiptImage)
        Me.flwButtons.Controls.Add(Me.btnEdit)
        Me.flwButtons.Controls.Add(Me.btnMemorizeAdd)
        Me.flwButtons.Controls.Add(Me.btnMemorizeLoad)
        Me.flwButtons.Location = New System.Drawing.Point(5, 487)
        Me.flwButtons.Name = "flwButtons"
        Me.flwButtons.Size = New System.Drawing.Size(188, 33)
        Me.flwButtons.TabIndex = 5023
        '
        'frmTransactionEdit
        '
        Me.AERememberDialogSize = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(908, 525)
        Me.Controls.Add(Me.flwButtons)
        Me.Controls.Add(Me.cboReference)
        Me.Controls.Add(Me.cboDescription)
        Me.Controls.Add(Me.cboTransactionType)
        Me.Controls.Add(Me.bizBankAccount)
        Me.Controls.Add(Me.bizContact)
        Me.Controls.Add(Me.txtTransactionDate)
        Me.Controls.Add(Me.txtAuditNumber)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDetailTabOff)
        Me.Controls.Add(Me.ctxtAmount)
        Me.Controls.Add(Me.pnlNameAddress)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.lblTransDate)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblTransNo)
        Me.Controls.Add(Me.lblDocType)
        Me.Controls.Add(Me.lblBalanced)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnRecap)
        Me.Controls.Add(Me.pnlDetail)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.lblContact)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(787, 400)
        Me.Name = "frmTransactionEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "!!Transaction Entry!!"
        CType(Me.chkPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNameAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlDetail.PerformLayout()
        CType(Me.picTdMarker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pnlNameAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNameAddress.ResumeLayout(False)
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTransactionType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
