<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRL1RptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtContactExtensionNumber As agxTextBoxSpecial
    Friend WithEvents txtContactName As agxTextBox
    Friend WithEvents txtContactTelephoneNumber As agxTextBoxSpecial
    Friend WithEvents txtContactEmailAddress As agxTextBox
    Friend WithEvents txtContactAreaCode As agxTextBoxSpecial
    Friend WithEvents txtTransmitterNumber As agxTextBoxSpecial
    Friend WithEvents btnSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblEmployeeHeader As agxSectionHeaderLabel
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents txtCurrentFileNumber As agxTextBoxNumeric
    Friend WithEvents txtCurrentRL1NumberXML As agxTextBoxNumeric
    Friend WithEvents cboTypeOfTransmitter As GARDENIA.AEDropDownString
    Friend WithEvents chkRL1Slip As GARDENIA.AECheckEdit
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cboYear As GARDENIA.AEDropDownInteger
    Friend WithEvents lblTypeOfTransmitter As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFileNumber As System.Windows.Forms.Label
    Friend WithEvents lnkCRAFileTransfer As System.Windows.Forms.LinkLabel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tbpEmployees As System.Windows.Forms.TabPage
    Friend WithEvents lblCurrentRL1NumberXML As System.Windows.Forms.Label
    Friend WithEvents lblTransmitterNumber As System.Windows.Forms.Label
    Friend WithEvents lblContactPhoneNumber As System.Windows.Forms.Label
    Friend WithEvents lblContactExtensionNumber As System.Windows.Forms.Label
    Friend WithEvents lblContactEmailAddress As System.Windows.Forms.Label
    Friend WithEvents lblContactName As System.Windows.Forms.Label
    Friend WithEvents grpContact As System.Windows.Forms.GroupBox
    Friend WithEvents tbpInfo As System.Windows.Forms.TabPage
    Friend WithEvents chkCreateXML As GARDENIA.AECheckEdit
    Friend WithEvents grpRL1Type As System.Windows.Forms.GroupBox
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpYear As System.Windows.Forms.GroupBox
    Friend WithEvents chkRL1Summary As GARDENIA.AECheckEdit
    Friend WithEvents optRL1Cancelled As System.Windows.Forms.RadioButton
    Friend WithEvents optRL1Original As System.Windows.Forms.RadioButton
    Friend WithEvents optRL1Amended As System.Windows.Forms.RadioButton
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRL1RptDlg))
        Me.optRL1Amended = New System.Windows.Forms.RadioButton
        Me.optRL1Original = New System.Windows.Forms.RadioButton
        Me.optRL1Cancelled = New System.Windows.Forms.RadioButton
        Me.chkRL1Summary = New GARDENIA.AECheckEdit
        Me.chkRL1Slip = New GARDENIA.AECheckEdit
        Me.grpYear = New System.Windows.Forms.GroupBox
        Me.cboYear = New GARDENIA.AEDropDownInteger
        Me.lblYear = New System.Windows.Forms.Label
        Me.grpOptions = New System.Windows.Forms.GroupBox
        Me.chkCreateXML = New GARDENIA.AECheckEdit
        Me.grpRL1Type = New System.Windows.Forms.GroupBox
        Me.tbpInfo = New System.Windows.Forms.TabPage
        Me.txtSection5Renumeration = New agxTextBoxNumeric
        Me.lblSection5Renumeration = New agxLabel
        Me.lblNAICSCode = New System.Windows.Forms.Label
        Me.cboNAICSCode = New GARDENIA.AEDropDownString
        Me.lblCurrentFileNumber = New System.Windows.Forms.Label
        Me.grpContact = New System.Windows.Forms.GroupBox
        Me.lblTypeOfTransmitter = New System.Windows.Forms.Label
        Me.lblContactName = New System.Windows.Forms.Label
        Me.cboTypeOfTransmitter = New GARDENIA.AEDropDownString
        Me.txtContactExtensionNumber = New agxTextBoxSpecial
        Me.txtContactName = New agxTextBox
        Me.txtContactTelephoneNumber = New agxTextBoxSpecial
        Me.txtContactEmailAddress = New agxTextBox
        Me.txtContactAreaCode = New agxTextBoxSpecial
        Me.lblContactEmailAddress = New System.Windows.Forms.Label
        Me.lblContactExtensionNumber = New System.Windows.Forms.Label
        Me.lblContactPhoneNumber = New System.Windows.Forms.Label
        Me.lblTransmitterNumber = New System.Windows.Forms.Label
        Me.lblCurrentRL1NumberXML = New System.Windows.Forms.Label
        Me.txtCurrentFileNumber = New agxTextBoxNumeric
        Me.txtCurrentRL1NumberXML = New agxTextBoxNumeric
        Me.txtTransmitterNumber = New agxTextBoxSpecial
        Me.tbpEmployees = New System.Windows.Forms.TabPage
        Me.btnPensionableIncome = New GARDENIA.AEButton
        Me.flxMain = New agxFlexGrid
        Me.btnSelectAll = New GARDENIA.AEButtonWithIconAndText
        Me.lblEmployeeHeader = New agxSectionHeaderLabel
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.lnkCRAFileTransfer = New System.Windows.Forms.LinkLabel
        Me.lblTestMode = New System.Windows.Forms.Label
        Me.flxAutomationRL1SummarySoD = New agxFlexGrid
        Me.flxAutomationRL1Summary = New agxFlexGrid
        Me.flxAutomationRL1 = New agxFlexGrid
        CType(Me.chkRL1Summary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRL1Slip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYear.SuspendLayout()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptions.SuspendLayout()
        CType(Me.chkCreateXML.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRL1Type.SuspendLayout()
        Me.tbpInfo.SuspendLayout()
        CType(Me.txtSection5Renumeration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNAICSCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpContact.SuspendLayout()
        CType(Me.cboTypeOfTransmitter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpEmployees.SuspendLayout()
        Me.tabMain.SuspendLayout()
        CType(Me.flxAutomationRL1SummarySoD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxAutomationRL1Summary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxAutomationRL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactExtensionNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactTelephoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactEmailAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactAreaCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentRL1NumberXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransmitterNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optRL1Amended
        '
        Me.optRL1Amended.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL1Amended.Location = New System.Drawing.Point(16, 44)
        Me.optRL1Amended.Name = "optRL1Amended"
        Me.optRL1Amended.Size = New System.Drawing.Size(120, 17)
        Me.optRL1Amended.TabIndex = 1
        Me.optRL1Amended.Text = "RL1 (Amended)"
        '
        'optRL1Original
        '
        Me.optRL1Original.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL1Original.Location = New System.Drawing.Point(16, 21)
        Me.optRL1Original.Name = "optRL1Original"
        Me.optRL1Original.Size = New System.Drawing.Size(120, 20)
        Me.optRL1Original.TabIndex = 0
        Me.optRL1Original.Text = "RL1 (Original)"
        '
        'optRL1Cancelled
        '
        Me.optRL1Cancelled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL1Cancelled.Location = New System.Drawing.Point(16, 66)
        Me.optRL1Cancelled.Name = "optRL1Cancelled"
        Me.optRL1Cancelled.Size = New System.Drawing.Size(120, 18)
        Me.optRL1Cancelled.TabIndex = 2
        Me.optRL1Cancelled.Text = "RL1 (Cancelled)"
        '
        'chkRL1Summary
        '
        Me.chkRL1Summary.AEValue = True
        Me.chkRL1Summary.EditValue = True
        Me.chkRL1Summary.Location = New System.Drawing.Point(16, 52)
        Me.chkRL1Summary.Name = "chkRL1Summary"
        Me.chkRL1Summary.Properties.Appearance.Options.UseTextOptions = True
        Me.chkRL1Summary.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkRL1Summary.Properties.AutoWidth = True
        Me.chkRL1Summary.Properties.Caption = "Print the RL1 Summary"
        Me.chkRL1Summary.Properties.FullFocusRect = True
        Me.chkRL1Summary.Size = New System.Drawing.Size(131, 19)
        Me.chkRL1Summary.TabIndex = 2
        '
        'chkRL1Slip
        '
        Me.chkRL1Slip.AEValue = True
        Me.chkRL1Slip.EditValue = True
        Me.chkRL1Slip.Location = New System.Drawing.Point(16, 21)
        Me.chkRL1Slip.Name = "chkRL1Slip"
        Me.chkRL1Slip.Properties.Appearance.Options.UseTextOptions = True
        Me.chkRL1Slip.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkRL1Slip.Properties.AutoWidth = True
        Me.chkRL1Slip.Properties.Caption = "Print the RL1 Slips"
        Me.chkRL1Slip.Properties.FullFocusRect = True
        Me.chkRL1Slip.Size = New System.Drawing.Size(108, 19)
        Me.chkRL1Slip.TabIndex = 0
        '
        'grpYear
        '
        Me.grpYear.Controls.Add(Me.cboYear)
        Me.grpYear.Controls.Add(Me.lblYear)
        Me.grpYear.Location = New System.Drawing.Point(9, 249)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(178, 72)
        Me.grpYear.TabIndex = 2
        Me.grpYear.TabStop = False
        Me.grpYear.Text = "Year"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(62, 26)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(106, 20)
        Me.cboYear.TabIndex = 18
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(11, 29)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(81, 17)
        Me.lblYear.TabIndex = 19
        Me.lblYear.Text = "Year:"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkCreateXML)
        Me.grpOptions.Controls.Add(Me.chkRL1Summary)
        Me.grpOptions.Controls.Add(Me.chkRL1Slip)
        Me.grpOptions.Location = New System.Drawing.Point(10, 119)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(178, 121)
        Me.grpOptions.TabIndex = 1
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'chkCreateXML
        '
        Me.chkCreateXML.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Up
        Me.chkCreateXML.Location = New System.Drawing.Point(16, 83)
        Me.chkCreateXML.Name = "chkCreateXML"
        Me.chkCreateXML.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCreateXML.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkCreateXML.Properties.Caption = "Create CRA XML file"
        Me.chkCreateXML.Properties.FullFocusRect = True
        Me.chkCreateXML.Size = New System.Drawing.Size(151, 19)
        Me.chkCreateXML.TabIndex = 4
        '
        'grpRL1Type
        '
        Me.grpRL1Type.Controls.Add(Me.optRL1Original)
        Me.grpRL1Type.Controls.Add(Me.optRL1Amended)
        Me.grpRL1Type.Controls.Add(Me.optRL1Cancelled)
        Me.grpRL1Type.Location = New System.Drawing.Point(10, 12)
        Me.grpRL1Type.Name = "grpRL1Type"
        Me.grpRL1Type.Size = New System.Drawing.Size(178, 96)
        Me.grpRL1Type.TabIndex = 0
        Me.grpRL1Type.TabStop = False
        Me.grpRL1Type.Text = "RL1 Type"
        '
        'tbpInfo
        '
        Me.tbpInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpInfo.Controls.Add(Me.txtSection5Renumeration)
        Me.tbpInfo.Controls.Add(Me.lblSection5Renumeration)
        Me.tbpInfo.Controls.Add(Me.lblNAICSCode)
        Me.tbpInfo.Controls.Add(Me.cboNAICSCode)
        Me.tbpInfo.Controls.Add(Me.lblCurrentFileNumber)
        Me.tbpInfo.Controls.Add(Me.grpContact)
        Me.tbpInfo.Controls.Add(Me.lblTransmitterNumber)
        Me.tbpInfo.Controls.Add(Me.lblCurrentRL1NumberXML)
        Me.tbpInfo.Controls.Add(Me.txtCurrentFileNumber)
        Me.tbpInfo.Controls.Add(Me.txtCurrentRL1NumberXML)
        Me.tbpInfo.Controls.Add(Me.txtTransmitterNumber)
        Me.tbpInfo.Location = New System.Drawing.Point(4, 22)
        Me.tbpInfo.Name = "tbpInfo"
        Me.tbpInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpInfo.Size = New System.Drawing.Size(484, 342)
        Me.tbpInfo.TabIndex = 1
        Me.tbpInfo.Text = "Info"
        '
        'txtSection5Renumeration
        '
        Me.txtSection5Renumeration.agxText = "txtSection5Renumeration"
        Me.txtSection5Renumeration.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSection5Renumeration.AutoSize = False
        Me.txtSection5Renumeration.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtSection5Renumeration.Location = New System.Drawing.Point(204, 114)
        Me.txtSection5Renumeration.Name = "txtSection5Renumeration"
        Me.txtSection5Renumeration.Size = New System.Drawing.Size(141, 20)
        Me.txtSection5Renumeration.TabIndex = 76
        Me.txtSection5Renumeration.Tag = Nothing
        Me.txtSection5Renumeration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSection5Renumeration.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSection5Renumeration.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lblSection5Renumeration
        '
        Me.lblSection5Renumeration.agxText = "Contributions related to labour standards:"
        Me.lblSection5Renumeration.BackColor = System.Drawing.Color.Transparent
        Me.lblSection5Renumeration.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblSection5Renumeration.Location = New System.Drawing.Point(8, 117)
        Me.lblSection5Renumeration.Name = "lblSection5Renumeration"
        Me.lblSection5Renumeration.Size = New System.Drawing.Size(180, 28)
        Me.lblSection5Renumeration.TabIndex = 75
        Me.lblSection5Renumeration.Text = "Contributions related to labour standards:"
        '
        'lblNAICSCode
        '
        Me.lblNAICSCode.AutoSize = True
        Me.lblNAICSCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNAICSCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNAICSCode.Location = New System.Drawing.Point(8, 95)
        Me.lblNAICSCode.Name = "lblNAICSCode"
        Me.lblNAICSCode.Size = New System.Drawing.Size(69, 14)
        Me.lblNAICSCode.TabIndex = 74
        Me.lblNAICSCode.Text = "NAICS Code:"
        '
        'cboNAICSCode
        '
        Me.cboNAICSCode.Location = New System.Drawing.Point(204, 91)
        Me.cboNAICSCode.Name = "cboNAICSCode"
        Me.cboNAICSCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNAICSCode.Size = New System.Drawing.Size(143, 20)
        Me.cboNAICSCode.TabIndex = 5
        '
        'lblCurrentFileNumber
        '
        Me.lblCurrentFileNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentFileNumber.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblCurrentFileNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCurrentFileNumber.Location = New System.Drawing.Point(8, 65)
        Me.lblCurrentFileNumber.Name = "lblCurrentFileNumber"
        Me.lblCurrentFileNumber.Size = New System.Drawing.Size(192, 18)
        Me.lblCurrentFileNumber.TabIndex = 71
        Me.lblCurrentFileNumber.Text = "File Number:"
        Me.lblCurrentFileNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpContact
        '
        Me.grpContact.Controls.Add(Me.lblTypeOfTransmitter)
        Me.grpContact.Controls.Add(Me.lblContactName)
        Me.grpContact.Controls.Add(Me.cboTypeOfTransmitter)
        Me.grpContact.Controls.Add(Me.txtContactExtensionNumber)
        Me.grpContact.Controls.Add(Me.txtContactName)
        Me.grpContact.Controls.Add(Me.txtContactTelephoneNumber)
        Me.grpContact.Controls.Add(Me.txtContactEmailAddress)
        Me.grpContact.Controls.Add(Me.txtContactAreaCode)
        Me.grpContact.Controls.Add(Me.lblContactEmailAddress)
        Me.grpContact.Controls.Add(Me.lblContactExtensionNumber)
        Me.grpContact.Controls.Add(Me.lblContactPhoneNumber)
        Me.grpContact.Location = New System.Drawing.Point(7, 158)
        Me.grpContact.Name = "grpContact"
        Me.grpContact.Size = New System.Drawing.Size(468, 173)
        Me.grpContact.TabIndex = 6
        Me.grpContact.TabStop = False
        Me.grpContact.Text = "Contact"
        '
        'lblTypeOfTransmitter
        '
        Me.lblTypeOfTransmitter.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeOfTransmitter.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTypeOfTransmitter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTypeOfTransmitter.Location = New System.Drawing.Point(13, 132)
        Me.lblTypeOfTransmitter.Name = "lblTypeOfTransmitter"
        Me.lblTypeOfTransmitter.Size = New System.Drawing.Size(184, 18)
        Me.lblTypeOfTransmitter.TabIndex = 73
        Me.lblTypeOfTransmitter.Text = "Type of transmitter:"
        Me.lblTypeOfTransmitter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContactName
        '
        Me.lblContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblContactName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblContactName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactName.Location = New System.Drawing.Point(12, 26)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(180, 18)
        Me.lblContactName.TabIndex = 59
        Me.lblContactName.Text = "Name:"
        Me.lblContactName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTypeOfTransmitter
        '
        Me.cboTypeOfTransmitter.Location = New System.Drawing.Point(197, 130)
        Me.cboTypeOfTransmitter.Name = "cboTypeOfTransmitter"
        Me.cboTypeOfTransmitter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTypeOfTransmitter.Size = New System.Drawing.Size(264, 20)
        Me.cboTypeOfTransmitter.TabIndex = 72
        '
        'txtContactExtensionNumber
        '
        Me.txtContactExtensionNumber.agxValue = ""
        Me.txtContactExtensionNumber.AutoSize = False
        Me.txtContactExtensionNumber.EmptyAsNull = True
        Me.txtContactExtensionNumber.ErrorInfo.BeepOnError = True
        Me.txtContactExtensionNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtContactExtensionNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactExtensionNumber.Location = New System.Drawing.Point(197, 78)
        Me.txtContactExtensionNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtContactExtensionNumber.MaskInfo.SkipOptional = False
        Me.txtContactExtensionNumber.Name = "txtContactExtensionNumber"
        Me.txtContactExtensionNumber.Size = New System.Drawing.Size(40, 20)
        Me.txtContactExtensionNumber.TabIndex = 3
        Me.txtContactExtensionNumber.Tag = Nothing
        Me.txtContactExtensionNumber.Value = ""
        '
        'txtContactName
        '
        Me.txtContactName.agxMaxLength = 32767
        Me.txtContactName.AutoSize = False
        Me.txtContactName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactName.Location = New System.Drawing.Point(197, 27)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(164, 20)
        Me.txtContactName.TabIndex = 0
        Me.txtContactName.Tag = Nothing
        Me.txtContactName.TextDetached = True
        '
        'txtContactTelephoneNumber
        '
        Me.txtContactTelephoneNumber.agxValue = ""
        Me.txtContactTelephoneNumber.AutoSize = False
        Me.txtContactTelephoneNumber.EmptyAsNull = True
        Me.txtContactTelephoneNumber.ErrorInfo.BeepOnError = True
        Me.txtContactTelephoneNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtContactTelephoneNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactTelephoneNumber.Location = New System.Drawing.Point(242, 52)
        Me.txtContactTelephoneNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtContactTelephoneNumber.MaskInfo.SkipOptional = False
        Me.txtContactTelephoneNumber.Name = "txtContactTelephoneNumber"
        Me.txtContactTelephoneNumber.Size = New System.Drawing.Size(71, 20)
        Me.txtContactTelephoneNumber.TabIndex = 2
        Me.txtContactTelephoneNumber.Tag = Nothing
        Me.txtContactTelephoneNumber.Value = ""
        '
        'txtContactEmailAddress
        '
        Me.txtContactEmailAddress.agxMaxLength = 32767
        Me.txtContactEmailAddress.AutoSize = False
        Me.txtContactEmailAddress.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactEmailAddress.Location = New System.Drawing.Point(197, 104)
        Me.txtContactEmailAddress.Name = "txtContactEmailAddress"
        Me.txtContactEmailAddress.Size = New System.Drawing.Size(264, 20)
        Me.txtContactEmailAddress.TabIndex = 4
        Me.txtContactEmailAddress.Tag = Nothing
        Me.txtContactEmailAddress.TextDetached = True
        '
        'txtContactAreaCode
        '
        Me.txtContactAreaCode.agxValue = ""
        Me.txtContactAreaCode.AutoSize = False
        Me.txtContactAreaCode.EmptyAsNull = True
        Me.txtContactAreaCode.ErrorInfo.BeepOnError = True
        Me.txtContactAreaCode.ErrorInfo.ShowErrorMessage = False
        Me.txtContactAreaCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactAreaCode.Location = New System.Drawing.Point(197, 52)
        Me.txtContactAreaCode.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtContactAreaCode.MaskInfo.SkipOptional = False
        Me.txtContactAreaCode.Name = "txtContactAreaCode"
        Me.txtContactAreaCode.Size = New System.Drawing.Size(40, 20)
        Me.txtContactAreaCode.TabIndex = 1
        Me.txtContactAreaCode.Tag = Nothing
        '
        'lblContactEmailAddress
        '
        Me.lblContactEmailAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblContactEmailAddress.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblContactEmailAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactEmailAddress.Location = New System.Drawing.Point(13, 104)
        Me.lblContactEmailAddress.Name = "lblContactEmailAddress"
        Me.lblContactEmailAddress.Size = New System.Drawing.Size(180, 18)
        Me.lblContactEmailAddress.TabIndex = 56
        Me.lblContactEmailAddress.Text = "Email Address:"
        Me.lblContactEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContactExtensionNumber
        '
        Me.lblContactExtensionNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblContactExtensionNumber.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblContactExtensionNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactExtensionNumber.Location = New System.Drawing.Point(13, 78)
        Me.lblContactExtensionNumber.Name = "lblContactExtensionNumber"
        Me.lblContactExtensionNumber.Size = New System.Drawing.Size(180, 18)
        Me.lblContactExtensionNumber.TabIndex = 57
        Me.lblContactExtensionNumber.Text = "Extension:"
        Me.lblContactExtensionNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContactPhoneNumber
        '
        Me.lblContactPhoneNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPhoneNumber.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblContactPhoneNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactPhoneNumber.Location = New System.Drawing.Point(13, 52)
        Me.lblContactPhoneNumber.Name = "lblContactPhoneNumber"
        Me.lblContactPhoneNumber.Size = New System.Drawing.Size(180, 18)
        Me.lblContactPhoneNumber.TabIndex = 58
        Me.lblContactPhoneNumber.Text = "Phone Number:"
        Me.lblContactPhoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTransmitterNumber
        '
        Me.lblTransmitterNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblTransmitterNumber.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTransmitterNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransmitterNumber.Location = New System.Drawing.Point(8, 13)
        Me.lblTransmitterNumber.Name = "lblTransmitterNumber"
        Me.lblTransmitterNumber.Size = New System.Drawing.Size(192, 18)
        Me.lblTransmitterNumber.TabIndex = 69
        Me.lblTransmitterNumber.Text = "Transmitter Number:"
        Me.lblTransmitterNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentRL1NumberXML
        '
        Me.lblCurrentRL1NumberXML.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentRL1NumberXML.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblCurrentRL1NumberXML.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCurrentRL1NumberXML.Location = New System.Drawing.Point(8, 39)
        Me.lblCurrentRL1NumberXML.Name = "lblCurrentRL1NumberXML"
        Me.lblCurrentRL1NumberXML.Size = New System.Drawing.Size(192, 18)
        Me.lblCurrentRL1NumberXML.TabIndex = 63
        Me.lblCurrentRL1NumberXML.Text = "RL-1 Number (Electronic):"
        Me.lblCurrentRL1NumberXML.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCurrentFileNumber
        '
        Me.txtCurrentFileNumber.agxText = "txtCurrentFileNumber"
        Me.txtCurrentFileNumber.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCurrentFileNumber.AutoSize = False
        Me.txtCurrentFileNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCurrentFileNumber.Location = New System.Drawing.Point(204, 65)
        Me.txtCurrentFileNumber.Name = "txtCurrentFileNumber"
        Me.txtCurrentFileNumber.Size = New System.Drawing.Size(88, 20)
        Me.txtCurrentFileNumber.TabIndex = 2
        Me.txtCurrentFileNumber.Tag = Nothing
        Me.txtCurrentFileNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCurrentFileNumber.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCurrentFileNumber.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'txtCurrentRL1NumberXML
        '
        Me.txtCurrentRL1NumberXML.agxText = "txtCurrentRL1NumberXML"
        Me.txtCurrentRL1NumberXML.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCurrentRL1NumberXML.AutoSize = False
        Me.txtCurrentRL1NumberXML.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCurrentRL1NumberXML.Location = New System.Drawing.Point(204, 39)
        Me.txtCurrentRL1NumberXML.Name = "txtCurrentRL1NumberXML"
        Me.txtCurrentRL1NumberXML.Size = New System.Drawing.Size(88, 20)
        Me.txtCurrentRL1NumberXML.TabIndex = 1
        Me.txtCurrentRL1NumberXML.Tag = Nothing
        Me.txtCurrentRL1NumberXML.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCurrentRL1NumberXML.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCurrentRL1NumberXML.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'txtTransmitterNumber
        '
        Me.txtTransmitterNumber.agxValue = ""
        Me.txtTransmitterNumber.AutoSize = False
        Me.txtTransmitterNumber.EmptyAsNull = True
        Me.txtTransmitterNumber.ErrorInfo.BeepOnError = True
        Me.txtTransmitterNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtTransmitterNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtTransmitterNumber.Location = New System.Drawing.Point(204, 13)
        Me.txtTransmitterNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtTransmitterNumber.MaskInfo.SkipOptional = False
        Me.txtTransmitterNumber.Name = "txtTransmitterNumber"
        Me.txtTransmitterNumber.Size = New System.Drawing.Size(88, 20)
        Me.txtTransmitterNumber.TabIndex = 0
        Me.txtTransmitterNumber.Tag = Nothing
        '
        'tbpEmployees
        '
        Me.tbpEmployees.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpEmployees.Controls.Add(Me.btnPensionableIncome)
        Me.tbpEmployees.Controls.Add(Me.flxMain)
        Me.tbpEmployees.Controls.Add(Me.btnSelectAll)
        Me.tbpEmployees.Controls.Add(Me.lblEmployeeHeader)
        Me.tbpEmployees.Location = New System.Drawing.Point(4, 22)
        Me.tbpEmployees.Name = "tbpEmployees"
        Me.tbpEmployees.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpEmployees.Size = New System.Drawing.Size(484, 342)
        Me.tbpEmployees.TabIndex = 0
        Me.tbpEmployees.Text = "Employees"
        '
        'btnPensionableIncome
        '
        Me.btnPensionableIncome.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPensionableIncome.Appearance.Options.UseForeColor = True
        Me.btnPensionableIncome.Location = New System.Drawing.Point(316, 6)
        Me.btnPensionableIncome.Name = "btnPensionableIncome"
        Me.btnPensionableIncome.Size = New System.Drawing.Size(163, 21)
        Me.btnPensionableIncome.TabIndex = 34
        Me.btnPensionableIncome.Text = "Pensionable Income"
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxMain.ColumnInfo = "10,1,0,0,0,110,Columns:"
        Me.flxMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxMain.Location = New System.Drawing.Point(3, 27)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 22
        Me.flxMain.Size = New System.Drawing.Size(478, 312)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 1
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.Appearance.Options.UseForeColor = True
        Me.btnSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnSelectAll.Location = New System.Drawing.Point(5, 5)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnSelectAll.TabIndex = 30
        Me.btnSelectAll.Text = "&All   "
        '
        'lblEmployeeHeader
        '
        Me.lblEmployeeHeader.agxText = "Employees"
        Me.lblEmployeeHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEmployeeHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEmployeeHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmployeeHeader.Location = New System.Drawing.Point(3, 3)
        Me.lblEmployeeHeader.Name = "lblEmployeeHeader"
        Me.lblEmployeeHeader.Size = New System.Drawing.Size(478, 24)
        Me.lblEmployeeHeader.TabIndex = 31
        Me.lblEmployeeHeader.Text = "Employees"
        Me.lblEmployeeHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpEmployees)
        Me.tabMain.Controls.Add(Me.tbpInfo)
        Me.tabMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Location = New System.Drawing.Point(196, 18)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(492, 368)
        Me.tabMain.TabIndex = 0
        '
        'lnkCRAFileTransfer
        '
        Me.lnkCRAFileTransfer.AutoSize = True
        Me.lnkCRAFileTransfer.Location = New System.Drawing.Point(196, 392)
        Me.lnkCRAFileTransfer.Name = "lnkCRAFileTransfer"
        Me.lnkCRAFileTransfer.Size = New System.Drawing.Size(268, 13)
        Me.lnkCRAFileTransfer.TabIndex = 4
        Me.lnkCRAFileTransfer.TabStop = True
        Me.lnkCRAFileTransfer.Text = "Canada Revenue Agency - Internet file transfer (XML)"
        '
        'lblTestMode
        '
        Me.lblTestMode.BackColor = System.Drawing.Color.Firebrick
        Me.lblTestMode.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestMode.ForeColor = System.Drawing.Color.White
        Me.lblTestMode.Location = New System.Drawing.Point(10, 331)
        Me.lblTestMode.Name = "lblTestMode"
        Me.lblTestMode.Size = New System.Drawing.Size(177, 25)
        Me.lblTestMode.TabIndex = 8
        Me.lblTestMode.Text = "Test Mode"
        Me.lblTestMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTestMode.Visible = False
        '
        'flxAutomationRL1SummarySoD
        '
        Me.flxAutomationRL1SummarySoD.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAutomationRL1SummarySoD.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxAutomationRL1SummarySoD.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxAutomationRL1SummarySoD.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAutomationRL1SummarySoD.Location = New System.Drawing.Point(137, 535)
        Me.flxAutomationRL1SummarySoD.Name = "flxAutomationRL1SummarySoD"
        Me.flxAutomationRL1SummarySoD.Rows.DefaultSize = 20
        Me.flxAutomationRL1SummarySoD.Size = New System.Drawing.Size(50, 50)
        Me.flxAutomationRL1SummarySoD.StyleInfo = resources.GetString("flxAutomationRL1SummarySoD.StyleInfo")
        Me.flxAutomationRL1SummarySoD.TabIndex = 13
        '
        'flxAutomationRL1Summary
        '
        Me.flxAutomationRL1Summary.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAutomationRL1Summary.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxAutomationRL1Summary.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxAutomationRL1Summary.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAutomationRL1Summary.Location = New System.Drawing.Point(71, 535)
        Me.flxAutomationRL1Summary.Name = "flxAutomationRL1Summary"
        Me.flxAutomationRL1Summary.Rows.DefaultSize = 20
        Me.flxAutomationRL1Summary.Size = New System.Drawing.Size(50, 50)
        Me.flxAutomationRL1Summary.StyleInfo = resources.GetString("flxAutomationRL1Summary.StyleInfo")
        Me.flxAutomationRL1Summary.TabIndex = 12
        '
        'flxAutomationRL1
        '
        Me.flxAutomationRL1.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAutomationRL1.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxAutomationRL1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxAutomationRL1.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAutomationRL1.Location = New System.Drawing.Point(10, 535)
        Me.flxAutomationRL1.Name = "flxAutomationRL1"
        Me.flxAutomationRL1.Rows.DefaultSize = 20
        Me.flxAutomationRL1.Size = New System.Drawing.Size(50, 50)
        Me.flxAutomationRL1.StyleInfo = resources.GetString("flxAutomationRL1.StyleInfo")
        Me.flxAutomationRL1.TabIndex = 11
        '
        'frmRL1RptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(693, 416)
        Me.Controls.Add(Me.flxAutomationRL1SummarySoD)
        Me.Controls.Add(Me.flxAutomationRL1Summary)
        Me.Controls.Add(Me.flxAutomationRL1)
        Me.Controls.Add(Me.lblTestMode)
        Me.Controls.Add(Me.lnkCRAFileTransfer)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.grpRL1Type)
        Me.Controls.Add(Me.grpYear)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmRL1RptDlg"
        Me.Text = "RL1 "
        CType(Me.chkRL1Summary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRL1Slip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYear.ResumeLayout(False)
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptions.ResumeLayout(False)
        CType(Me.chkCreateXML.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRL1Type.ResumeLayout(False)
        Me.tbpInfo.ResumeLayout(False)
        Me.tbpInfo.PerformLayout()
        CType(Me.txtSection5Renumeration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNAICSCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpContact.ResumeLayout(False)
        CType(Me.cboTypeOfTransmitter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpEmployees.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        CType(Me.flxAutomationRL1SummarySoD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxAutomationRL1Summary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxAutomationRL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactExtensionNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactTelephoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactEmailAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactAreaCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentRL1NumberXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransmitterNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTestMode As System.Windows.Forms.Label
    Friend WithEvents flxAutomationRL1Summary As agxFlexGrid
    Friend WithEvents flxAutomationRL1 As agxFlexGrid
    Friend WithEvents flxAutomationRL1SummarySoD As agxFlexGrid
    Friend WithEvents lblNAICSCode As System.Windows.Forms.Label
    Friend WithEvents cboNAICSCode As GARDENIA.AEDropDownString
    Friend WithEvents btnPensionableIncome As GARDENIA.AEButton
    Friend WithEvents lblSection5Renumeration As agxLabel
    Friend WithEvents txtSection5Renumeration As agxTextBoxNumeric
End Class
