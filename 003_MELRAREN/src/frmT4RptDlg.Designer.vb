<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmT4RptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtProprietor2SIN As agxTextBoxSpecial
    Friend WithEvents txtProprietor1SIN As agxTextBoxSpecial
    Friend WithEvents txtContactExtensionNumber As agxTextBoxSpecial
    Friend WithEvents txtContactName As agxTextBox
    Friend WithEvents txtContactTelephoneNumber As agxTextBoxSpecial
    Friend WithEvents txtContactEmailAddress As agxTextBox
    Friend WithEvents txtContactAreaCode As agxTextBoxSpecial
    Friend WithEvents cboLanguageOfCommunication As GARDENIA.AEDropDownString
    Friend WithEvents txtSubmissionReferenceID As agxTextBoxSpecial
    Friend WithEvents btnSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblEmployeeHeader As agxSectionHeaderLabel
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents chkT4Slip As GARDENIA.AECheckEdit
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cboYear As GARDENIA.AEDropDownInteger
    Friend WithEvents chkT4SlipBox54 As GARDENIA.AECheckEdit
    Friend WithEvents lnkCRAFileTransfer As System.Windows.Forms.LinkLabel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tbpEmployees As System.Windows.Forms.TabPage
    Friend WithEvents lblSubmissionReferenceID As System.Windows.Forms.Label
    Friend WithEvents lblLanguageOfCommunication As System.Windows.Forms.Label
    Friend WithEvents lblContactPhoneNumber As System.Windows.Forms.Label
    Friend WithEvents lblContactExtensionNumber As System.Windows.Forms.Label
    Friend WithEvents lblContactEmailAddress As System.Windows.Forms.Label
    Friend WithEvents lblContactName As System.Windows.Forms.Label
    Friend WithEvents grpContact As System.Windows.Forms.GroupBox
    Friend WithEvents lblProprietor2SIN As System.Windows.Forms.Label
    Friend WithEvents lblProprietor1SIN As System.Windows.Forms.Label
    Friend WithEvents grpT4Summary As System.Windows.Forms.GroupBox
    Friend WithEvents tbpInfo As System.Windows.Forms.TabPage
    Friend WithEvents chkCreateXML As GARDENIA.AECheckEdit
    Friend WithEvents grpT4Type As System.Windows.Forms.GroupBox
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpYear As System.Windows.Forms.GroupBox
    Friend WithEvents chkT4Summary As GARDENIA.AECheckEdit
    Friend WithEvents chkT4SummaryBack As GARDENIA.AECheckEdit
    Friend WithEvents chkT4SlipBack As GARDENIA.AECheckEdit
    Friend WithEvents optT4Cancelled As System.Windows.Forms.RadioButton
    Friend WithEvents optT4Original As System.Windows.Forms.RadioButton
    Friend WithEvents optT4Amended As System.Windows.Forms.RadioButton
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmT4RptDlg))
        Me.optT4Amended = New System.Windows.Forms.RadioButton()
        Me.optT4Original = New System.Windows.Forms.RadioButton()
        Me.optT4Cancelled = New System.Windows.Forms.RadioButton()
        Me.chkT4Summary = New GARDENIA.AECheckEdit()
        Me.chkT4Slip = New GARDENIA.AECheckEdit()
        Me.chkT4SummaryBack = New GARDENIA.AECheckEdit()
        Me.chkT4SlipBack = New GARDENIA.AECheckEdit()
        Me.grpYear = New System.Windows.Forms.GroupBox()
        Me.cboYear = New GARDENIA.AEDropDownInteger()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.chkT4SlipBox54 = New GARDENIA.AECheckEdit()
        Me.chkCreateXML = New GARDENIA.AECheckEdit()
        Me.grpT4Type = New System.Windows.Forms.GroupBox()
        Me.tbpInfo = New System.Windows.Forms.TabPage()
        Me.grpRepresentativeFiling = New System.Windows.Forms.GroupBox()
        Me.txtRepresentativeBN15 = New agxTextBox()
        Me.lblRepresentativeBN15 = New System.Windows.Forms.Label()
        Me.txtRepresentativeBN = New agxTextBoxSpecial()
        Me.chkFiledByRepresentative = New GARDENIA.AECheckEdit()
        Me.lblRepresentativeID = New System.Windows.Forms.Label()
        Me.txtRepresentativeID = New agxTextBoxSpecial()
        Me.lblRepresentativeBN = New System.Windows.Forms.Label()
        Me.grpT4Summary = New System.Windows.Forms.GroupBox()
        Me.txtProprietor2SIN = New agxTextBoxSpecial()
        Me.lblProprietor1SIN = New System.Windows.Forms.Label()
        Me.txtProprietor1SIN = New agxTextBoxSpecial()
        Me.lblProprietor2SIN = New System.Windows.Forms.Label()
        Me.grpContact = New System.Windows.Forms.GroupBox()
        Me.lblContactName = New System.Windows.Forms.Label()
        Me.txtContactExtensionNumber = New agxTextBoxSpecial()
        Me.txtContactName = New agxTextBox()
        Me.txtContactTelephoneNumber = New agxTextBoxSpecial()
        Me.txtContactEmailAddress = New agxTextBox()
        Me.txtContactAreaCode = New agxTextBoxSpecial()
        Me.lblContactEmailAddress = New System.Windows.Forms.Label()
        Me.lblContactExtensionNumber = New System.Windows.Forms.Label()
        Me.lblContactPhoneNumber = New System.Windows.Forms.Label()
        Me.lblLanguageOfCommunication = New System.Windows.Forms.Label()
        Me.lblSubmissionReferenceID = New System.Windows.Forms.Label()
        Me.cboLanguageOfCommunication = New GARDENIA.AEDropDownString()
        Me.txtSubmissionReferenceID = New agxTextBoxSpecial()
        Me.tbpEmployees = New System.Windows.Forms.TabPage()
        Me.btnPensionableIncome = New GARDENIA.AEButton()
        Me.btnSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblEmployeeHeader = New agxSectionHeaderLabel()
        Me.flxMain = New agxFlexGrid()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.lnkCRAFileTransfer = New System.Windows.Forms.LinkLabel()
        Me.flxAutomationT4Summary = New agxFlexGrid()
        Me.flxAutomationT4 = New agxFlexGrid()
        CType(Me.chkT4Summary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkT4Slip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkT4SummaryBack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkT4SlipBack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYear.SuspendLayout()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptions.SuspendLayout()
        CType(Me.chkT4SlipBox54.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCreateXML.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpT4Type.SuspendLayout()
        Me.tbpInfo.SuspendLayout()
        Me.grpRepresentativeFiling.SuspendLayout()
        CType(Me.txtRepresentativeBN15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepresentativeBN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFiledByRepresentative.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepresentativeID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpT4Summary.SuspendLayout()
        CType(Me.txtProprietor2SIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProprietor1SIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpContact.SuspendLayout()
        CType(Me.txtContactExtensionNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactTelephoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactEmailAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactAreaCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLanguageOfCommunication.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubmissionReferenceID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpEmployees.SuspendLayout()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        CType(Me.flxAutomationT4Summary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxAutomationT4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optT4Amended
        '
        Me.optT4Amended.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optT4Amended.Location = New System.Drawing.Point(16, 44)
        Me.optT4Amended.Name = "optT4Amended"
        Me.optT4Amended.Size = New System.Drawing.Size(120, 17)
        Me.optT4Amended.TabIndex = 1
        Me.optT4Amended.Text = "T4 (Amended)"
        '
        'optT4Original
        '
        Me.optT4Original.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optT4Original.Location = New System.Drawing.Point(16, 21)
        Me.optT4Original.Name = "optT4Original"
        Me.optT4Original.Size = New System.Drawing.Size(120, 20)
        Me.optT4Original.TabIndex = 0
        Me.optT4Original.Text = "T4 (Original)"
        '
        'optT4Cancelled
        '
        Me.optT4Cancelled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optT4Cancelled.Location = New System.Drawing.Point(16, 66)
        Me.optT4Cancelled.Name = "optT4Cancelled"
        Me.optT4Cancelled.Size = New System.Drawing.Size(120, 18)
        Me.optT4Cancelled.TabIndex = 2
        Me.optT4Cancelled.Text = "T4 (Cancelled)"
        '
        'chkT4Summary
        '
        Me.chkT4Summary.AEValue = True
        Me.chkT4Summary.EditValue = True
        Me.chkT4Summary.Location = New System.Drawing.Point(16, 96)
        Me.chkT4Summary.Name = "chkT4Summary"
        Me.chkT4Summary.Properties.Appearance.Options.UseTextOptions = True
        Me.chkT4Summary.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkT4Summary.Properties.AutoWidth = True
        Me.chkT4Summary.Properties.Caption = "Print the T4 Summary"
        Me.chkT4Summary.Properties.FullFocusRect = True
        Me.chkT4Summary.Size = New System.Drawing.Size(125, 19)
        Me.chkT4Summary.TabIndex = 3
        '
        'chkT4Slip
        '
        Me.chkT4Slip.AEValue = True
        Me.chkT4Slip.EditValue = True
        Me.chkT4Slip.Location = New System.Drawing.Point(16, 21)
        Me.chkT4Slip.Name = "chkT4Slip"
        Me.chkT4Slip.Properties.Appearance.Options.UseTextOptions = True
        Me.chkT4Slip.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkT4Slip.Properties.AutoWidth = True
        Me.chkT4Slip.Properties.Caption = "Print the T4 Slips"
        Me.chkT4Slip.Properties.FullFocusRect = True
        Me.chkT4Slip.Size = New System.Drawing.Size(102, 19)
        Me.chkT4Slip.TabIndex = 0
        '
        'chkT4SummaryBack
        '
        Me.chkT4SummaryBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkT4SummaryBack.Location = New System.Drawing.Point(35, 118)
        Me.chkT4SummaryBack.Name = "chkT4SummaryBack"
        Me.chkT4SummaryBack.Properties.Appearance.Options.UseTextOptions = True
        Me.chkT4SummaryBack.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkT4SummaryBack.Properties.AutoWidth = True
        Me.chkT4SummaryBack.Properties.Caption = "Include back page"
        Me.chkT4SummaryBack.Properties.FullFocusRect = True
        Me.chkT4SummaryBack.Size = New System.Drawing.Size(109, 19)
        Me.chkT4SummaryBack.TabIndex = 4
        '
        'chkT4SlipBack
        '
        Me.chkT4SlipBack.Location = New System.Drawing.Point(35, 43)
        Me.chkT4SlipBack.Name = "chkT4SlipBack"
        Me.chkT4SlipBack.Properties.Appearance.Options.UseTextOptions = True
        Me.chkT4SlipBack.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkT4SlipBack.Properties.AutoWidth = True
        Me.chkT4SlipBack.Properties.Caption = "Include back page"
        Me.chkT4SlipBack.Properties.FullFocusRect = True
        Me.chkT4SlipBack.Size = New System.Drawing.Size(109, 19)
        Me.chkT4SlipBack.TabIndex = 1
        '
        'grpYear
        '
        Me.grpYear.Controls.Add(Me.cboYear)
        Me.grpYear.Controls.Add(Me.lblYear)
        Me.grpYear.Location = New System.Drawing.Point(9, 311)
        Me.grpYear.Name = "grpYear"
        Me.grpYear.Size = New System.Drawing.Size(195, 72)
        Me.grpYear.TabIndex = 2
        Me.grpYear.TabStop = False
        Me.grpYear.Text = "Year"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(57, 26)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(106, 20)
        Me.cboYear.TabIndex = 18
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(6, 29)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(81, 17)
        Me.lblYear.TabIndex = 19
        Me.lblYear.Text = "Year:"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkT4SlipBox54)
        Me.grpOptions.Controls.Add(Me.chkT4Summary)
        Me.grpOptions.Controls.Add(Me.chkT4Slip)
        Me.grpOptions.Controls.Add(Me.chkT4SlipBack)
        Me.grpOptions.Controls.Add(Me.chkT4SummaryBack)
        Me.grpOptions.Controls.Add(Me.chkCreateXML)
        Me.grpOptions.Location = New System.Drawing.Point(10, 118)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(194, 184)
        Me.grpOptions.TabIndex = 1
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'chkT4SlipBox54
        '
        Me.chkT4SlipBox54.Location = New System.Drawing.Point(35, 67)
        Me.chkT4SlipBox54.Name = "chkT4SlipBox54"
        Me.chkT4SlipBox54.Properties.Appearance.Options.UseTextOptions = True
        Me.chkT4SlipBox54.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkT4SlipBox54.Properties.AutoWidth = True
        Me.chkT4SlipBox54.Properties.Caption = "Include Box 54"
        Me.chkT4SlipBox54.Properties.FullFocusRect = True
        Me.chkT4SlipBox54.Size = New System.Drawing.Size(93, 19)
        Me.chkT4SlipBox54.TabIndex = 2
        '
        'chkCreateXML
        '
        Me.chkCreateXML.Location = New System.Drawing.Point(16, 148)
        Me.chkCreateXML.Name = "chkCreateXML"
        Me.chkCreateXML.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCreateXML.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkCreateXML.Properties.AutoWidth = True
        Me.chkCreateXML.Properties.Caption = "Create CRA XML file"
        Me.chkCreateXML.Properties.FullFocusRect = True
        Me.chkCreateXML.Size = New System.Drawing.Size(118, 19)
        Me.chkCreateXML.TabIndex = 5
        '
        'grpT4Type
        '
        Me.grpT4Type.Controls.Add(Me.optT4Original)
        Me.grpT4Type.Controls.Add(Me.optT4Amended)
        Me.grpT4Type.Controls.Add(Me.optT4Cancelled)
        Me.grpT4Type.Location = New System.Drawing.Point(10, 12)
        Me.grpT4Type.Name = "grpT4Type"
        Me.grpT4Type.Size = New System.Drawing.Size(194, 96)
        Me.grpT4Type.TabIndex = 0
        Me.grpT4Type.TabStop = False
        Me.grpT4Type.Text = "T4 Type"
        '
        'tbpInfo
        '
        Me.tbpInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpInfo.Controls.Add(Me.grpRepresentativeFiling)
        Me.tbpInfo.Controls.Add(Me.grpT4Summary)
        Me.tbpInfo.Controls.Add(Me.grpContact)
        Me.tbpInfo.Controls.Add(Me.lblLanguageOfCommunication)
        Me.tbpInfo.Controls.Add(Me.lblSubmissionReferenceID)
        Me.tbpInfo.Controls.Add(Me.cboLanguageOfCommunication)
        Me.tbpInfo.Controls.Add(Me.txtSubmissionReferenceID)
        Me.tbpInfo.Location = New System.Drawing.Point(4, 22)
        Me.tbpInfo.Name = "tbpInfo"
        Me.tbpInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpInfo.Size = New System.Drawing.Size(484, 371)
        Me.tbpInfo.TabIndex = 1
        Me.tbpInfo.Text = "Info"
        '
        'grpRepresentativeFiling
        '
        Me.grpRepresentativeFiling.Controls.Add(Me.txtRepresentativeBN15)
        Me.grpRepresentativeFiling.Controls.Add(Me.lblRepresentativeBN15)
        Me.grpRepresentativeFiling.Controls.Add(Me.txtRepresentativeBN)
        Me.grpRepresentativeFiling.Controls.Add(Me.chkFiledByRepresentative)
        Me.grpRepresentativeFiling.Controls.Add(Me.lblRepresentativeID)
        Me.grpRepresentativeFiling.Controls.Add(Me.txtRepresentativeID)
        Me.grpRepresentativeFiling.Controls.Add(Me.lblRepresentativeBN)
        Me.grpRepresentativeFiling.Location = New System.Drawing.Point(8, 240)
        Me.grpRepresentativeFiling.Name = "grpRepresentativeFiling"
        Me.grpRepresentativeFiling.Size = New System.Drawing.Size(468, 113)
        Me.grpRepresentativeFiling.TabIndex = 4
        Me.grpRepresentativeFiling.TabStop = False
        Me.grpRepresentativeFiling.Text = "Representative Filing"
        '
        'txtRepresentativeBN15
        '
        Me.txtRepresentativeBN15.agxText = ""
        Me.txtRepresentativeBN15.AutoSize = False
        Me.txtRepresentativeBN15.EmptyAsNull = True
        Me.txtRepresentativeBN15.ErrorInfo.BeepOnError = True
        Me.txtRepresentativeBN15.ErrorInfo.ShowErrorMessage = False
        Me.txtRepresentativeBN15.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtRepresentativeBN15.Location = New System.Drawing.Point(210, 85)
        Me.txtRepresentativeBN15.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtRepresentativeBN15.MaskInfo.SkipOptional = False
        Me.txtRepresentativeBN15.Name = "txtRepresentativeBN15"
        Me.txtRepresentativeBN15.Size = New System.Drawing.Size(100, 20)
        Me.txtRepresentativeBN15.TabIndex = 60
        Me.txtRepresentativeBN15.Tag = Nothing
        '
        'lblRepresentativeBN15
        '
        Me.lblRepresentativeBN15.BackColor = System.Drawing.Color.Transparent
        Me.lblRepresentativeBN15.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRepresentativeBN15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRepresentativeBN15.Location = New System.Drawing.Point(11, 85)
        Me.lblRepresentativeBN15.Name = "lblRepresentativeBN15"
        Me.lblRepresentativeBN15.Size = New System.Drawing.Size(195, 18)
        Me.lblRepresentativeBN15.TabIndex = 61
        Me.lblRepresentativeBN15.Text = "No du compte de programme (NE15) :"
        Me.lblRepresentativeBN15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRepresentativeBN
        '
        Me.txtRepresentativeBN.agxValue = ""
        Me.txtRepresentativeBN.AutoSize = False
        Me.txtRepresentativeBN.EmptyAsNull = True
        Me.txtRepresentativeBN.ErrorInfo.BeepOnError = True
        Me.txtRepresentativeBN.ErrorInfo.ShowErrorMessage = False
        Me.txtRepresentativeBN.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtRepresentativeBN.Location = New System.Drawing.Point(210, 61)
        Me.txtRepresentativeBN.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtRepresentativeBN.MaskInfo.SkipOptional = False
        Me.txtRepresentativeBN.Name = "txtRepresentativeBN"
        Me.txtRepresentativeBN.Size = New System.Drawing.Size(61, 20)
        Me.txtRepresentativeBN.TabIndex = 2
        Me.txtRepresentativeBN.Tag = Nothing
        '
        'chkFiledByRepresentative
        '
        Me.chkFiledByRepresentative.Location = New System.Drawing.Point(8, 16)
        Me.chkFiledByRepresentative.Name = "chkFiledByRepresentative"
        Me.chkFiledByRepresentative.Properties.Appearance.Options.UseTextOptions = True
        Me.chkFiledByRepresentative.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkFiledByRepresentative.Properties.AutoWidth = True
        Me.chkFiledByRepresentative.Properties.Caption = "Filed by a representative"
        Me.chkFiledByRepresentative.Properties.FullFocusRect = True
        Me.chkFiledByRepresentative.Size = New System.Drawing.Size(142, 19)
        Me.chkFiledByRepresentative.TabIndex = 0
        '
        'lblRepresentativeID
        '
        Me.lblRepresentativeID.BackColor = System.Drawing.Color.Transparent
        Me.lblRepresentativeID.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRepresentativeID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRepresentativeID.Location = New System.Drawing.Point(11, 37)
        Me.lblRepresentativeID.Name = "lblRepresentativeID"
        Me.lblRepresentativeID.Size = New System.Drawing.Size(186, 18)
        Me.lblRepresentativeID.TabIndex = 59
        Me.lblRepresentativeID.Text = "Identifiant du représentant (IDRep) :"
        Me.lblRepresentativeID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRepresentativeID
        '
        Me.txtRepresentativeID.agxValue = ""
        Me.txtRepresentativeID.AutoSize = False
        Me.txtRepresentativeID.EmptyAsNull = True
        Me.txtRepresentativeID.ErrorInfo.BeepOnError = True
        Me.txtRepresentativeID.ErrorInfo.ShowErrorMessage = False
        Me.txtRepresentativeID.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtRepresentativeID.Location = New System.Drawing.Point(210, 37)
        Me.txtRepresentativeID.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtRepresentativeID.MaskInfo.SkipOptional = False
        Me.txtRepresentativeID.Name = "txtRepresentativeID"
        Me.txtRepresentativeID.Size = New System.Drawing.Size(61, 20)
        Me.txtRepresentativeID.TabIndex = 1
        Me.txtRepresentativeID.Tag = Nothing
        Me.txtRepresentativeID.Value = ""
        '
        'lblRepresentativeBN
        '
        Me.lblRepresentativeBN.BackColor = System.Drawing.Color.Transparent
        Me.lblRepresentativeBN.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRepresentativeBN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRepresentativeBN.Location = New System.Drawing.Point(11, 61)
        Me.lblRepresentativeBN.Name = "lblRepresentativeBN"
        Me.lblRepresentativeBN.Size = New System.Drawing.Size(186, 18)
        Me.lblRepresentativeBN.TabIndex = 58
        Me.lblRepresentativeBN.Text = "No d’entreprise enregistrée (IDent) :"
        Me.lblRepresentativeBN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpT4Summary
        '
        Me.grpT4Summary.Controls.Add(Me.txtProprietor2SIN)
        Me.grpT4Summary.Controls.Add(Me.lblProprietor1SIN)
        Me.grpT4Summary.Controls.Add(Me.txtProprietor1SIN)
        Me.grpT4Summary.Controls.Add(Me.lblProprietor2SIN)
        Me.grpT4Summary.Location = New System.Drawing.Point(8, 169)
        Me.grpT4Summary.Name = "grpT4Summary"
        Me.grpT4Summary.Size = New System.Drawing.Size(468, 66)
        Me.grpT4Summary.TabIndex = 3
        Me.grpT4Summary.TabStop = False
        Me.grpT4Summary.Text = "T4 Summary"
        '
        'txtProprietor2SIN
        '
        Me.txtProprietor2SIN.agxValue = ""
        Me.txtProprietor2SIN.AutoSize = False
        Me.txtProprietor2SIN.EmptyAsNull = True
        Me.txtProprietor2SIN.ErrorInfo.BeepOnError = True
        Me.txtProprietor2SIN.ErrorInfo.ShowErrorMessage = False
        Me.txtProprietor2SIN.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtProprietor2SIN.Location = New System.Drawing.Point(201, 41)
        Me.txtProprietor2SIN.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtProprietor2SIN.MaskInfo.SkipOptional = False
        Me.txtProprietor2SIN.Name = "txtProprietor2SIN"
        Me.txtProprietor2SIN.Size = New System.Drawing.Size(61, 20)
        Me.txtProprietor2SIN.TabIndex = 1
        Me.txtProprietor2SIN.Tag = Nothing
        Me.txtProprietor2SIN.Value = ""
        '
        'lblProprietor1SIN
        '
        Me.lblProprietor1SIN.BackColor = System.Drawing.Color.Transparent
        Me.lblProprietor1SIN.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblProprietor1SIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProprietor1SIN.Location = New System.Drawing.Point(11, 17)
        Me.lblProprietor1SIN.Name = "lblProprietor1SIN"
        Me.lblProprietor1SIN.Size = New System.Drawing.Size(180, 18)
        Me.lblProprietor1SIN.TabIndex = 59
        Me.lblProprietor1SIN.Text = "Proprietor 1 SIN:"
        Me.lblProprietor1SIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProprietor1SIN
        '
        Me.txtProprietor1SIN.agxValue = ""
        Me.txtProprietor1SIN.AutoSize = False
        Me.txtProprietor1SIN.EmptyAsNull = True
        Me.txtProprietor1SIN.ErrorInfo.BeepOnError = True
        Me.txtProprietor1SIN.ErrorInfo.ShowErrorMessage = False
        Me.txtProprietor1SIN.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtProprietor1SIN.Location = New System.Drawing.Point(201, 17)
        Me.txtProprietor1SIN.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtProprietor1SIN.MaskInfo.SkipOptional = False
        Me.txtProprietor1SIN.Name = "txtProprietor1SIN"
        Me.txtProprietor1SIN.Size = New System.Drawing.Size(61, 20)
        Me.txtProprietor1SIN.TabIndex = 0
        Me.txtProprietor1SIN.Tag = Nothing
        Me.txtProprietor1SIN.Value = ""
        '
        'lblProprietor2SIN
        '
        Me.lblProprietor2SIN.BackColor = System.Drawing.Color.Transparent
        Me.lblProprietor2SIN.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblProprietor2SIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProprietor2SIN.Location = New System.Drawing.Point(11, 41)
        Me.lblProprietor2SIN.Name = "lblProprietor2SIN"
        Me.lblProprietor2SIN.Size = New System.Drawing.Size(180, 18)
        Me.lblProprietor2SIN.TabIndex = 58
        Me.lblProprietor2SIN.Text = "Proprietor 2 SIN:"
        Me.lblProprietor2SIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpContact
        '
        Me.grpContact.Controls.Add(Me.lblContactName)
        Me.grpContact.Controls.Add(Me.txtContactExtensionNumber)
        Me.grpContact.Controls.Add(Me.txtContactName)
        Me.grpContact.Controls.Add(Me.txtContactTelephoneNumber)
        Me.grpContact.Controls.Add(Me.txtContactEmailAddress)
        Me.grpContact.Controls.Add(Me.txtContactAreaCode)
        Me.grpContact.Controls.Add(Me.lblContactEmailAddress)
        Me.grpContact.Controls.Add(Me.lblContactExtensionNumber)
        Me.grpContact.Controls.Add(Me.lblContactPhoneNumber)
        Me.grpContact.Location = New System.Drawing.Point(8, 54)
        Me.grpContact.Name = "grpContact"
        Me.grpContact.Size = New System.Drawing.Size(468, 111)
        Me.grpContact.TabIndex = 2
        Me.grpContact.TabStop = False
        Me.grpContact.Text = "Contact"
        '
        'lblContactName
        '
        Me.lblContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblContactName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblContactName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactName.Location = New System.Drawing.Point(11, 17)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(180, 18)
        Me.lblContactName.TabIndex = 59
        Me.lblContactName.Text = "Name:"
        Me.lblContactName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtContactExtensionNumber
        '
        Me.txtContactExtensionNumber.agxValue = ""
        Me.txtContactExtensionNumber.AutoSize = False
        Me.txtContactExtensionNumber.EmptyAsNull = True
        Me.txtContactExtensionNumber.ErrorInfo.BeepOnError = True
        Me.txtContactExtensionNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtContactExtensionNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactExtensionNumber.Location = New System.Drawing.Point(201, 62)
        Me.txtContactExtensionNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtContactExtensionNumber.MaskInfo.SkipOptional = False
        Me.txtContactExtensionNumber.Name = "txtContactExtensionNumber"
        Me.txtContactExtensionNumber.Size = New System.Drawing.Size(41, 20)
        Me.txtContactExtensionNumber.TabIndex = 3
        Me.txtContactExtensionNumber.Tag = Nothing
        Me.txtContactExtensionNumber.Value = ""
        '
        'txtContactName
        '
        Me.txtContactName.agxMaxLength = 32767
        Me.txtContactName.AutoSize = False
        Me.txtContactName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactName.Location = New System.Drawing.Point(201, 17)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(105, 20)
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
        Me.txtContactTelephoneNumber.Location = New System.Drawing.Point(246, 39)
        Me.txtContactTelephoneNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtContactTelephoneNumber.MaskInfo.SkipOptional = False
        Me.txtContactTelephoneNumber.Name = "txtContactTelephoneNumber"
        Me.txtContactTelephoneNumber.Size = New System.Drawing.Size(60, 20)
        Me.txtContactTelephoneNumber.TabIndex = 2
        Me.txtContactTelephoneNumber.Tag = Nothing
        Me.txtContactTelephoneNumber.Value = ""
        '
        'txtContactEmailAddress
        '
        Me.txtContactEmailAddress.agxMaxLength = 32767
        Me.txtContactEmailAddress.AutoSize = False
        Me.txtContactEmailAddress.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactEmailAddress.Location = New System.Drawing.Point(201, 85)
        Me.txtContactEmailAddress.Name = "txtContactEmailAddress"
        Me.txtContactEmailAddress.Size = New System.Drawing.Size(165, 20)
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
        Me.txtContactAreaCode.Location = New System.Drawing.Point(201, 39)
        Me.txtContactAreaCode.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtContactAreaCode.MaskInfo.SkipOptional = False
        Me.txtContactAreaCode.Name = "txtContactAreaCode"
        Me.txtContactAreaCode.Size = New System.Drawing.Size(32, 20)
        Me.txtContactAreaCode.TabIndex = 1
        Me.txtContactAreaCode.Tag = Nothing
        Me.txtContactAreaCode.Value = ""
        '
        'lblContactEmailAddress
        '
        Me.lblContactEmailAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblContactEmailAddress.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblContactEmailAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactEmailAddress.Location = New System.Drawing.Point(11, 85)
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
        Me.lblContactExtensionNumber.Location = New System.Drawing.Point(11, 62)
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
        Me.lblContactPhoneNumber.Location = New System.Drawing.Point(11, 39)
        Me.lblContactPhoneNumber.Name = "lblContactPhoneNumber"
        Me.lblContactPhoneNumber.Size = New System.Drawing.Size(180, 18)
        Me.lblContactPhoneNumber.TabIndex = 58
        Me.lblContactPhoneNumber.Text = "Phone Number:"
        Me.lblContactPhoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLanguageOfCommunication
        '
        Me.lblLanguageOfCommunication.BackColor = System.Drawing.Color.Transparent
        Me.lblLanguageOfCommunication.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblLanguageOfCommunication.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLanguageOfCommunication.Location = New System.Drawing.Point(8, 29)
        Me.lblLanguageOfCommunication.Name = "lblLanguageOfCommunication"
        Me.lblLanguageOfCommunication.Size = New System.Drawing.Size(192, 18)
        Me.lblLanguageOfCommunication.TabIndex = 68
        Me.lblLanguageOfCommunication.Text = "Language Of Communication:"
        Me.lblLanguageOfCommunication.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubmissionReferenceID
        '
        Me.lblSubmissionReferenceID.BackColor = System.Drawing.Color.Transparent
        Me.lblSubmissionReferenceID.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblSubmissionReferenceID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSubmissionReferenceID.Location = New System.Drawing.Point(8, 6)
        Me.lblSubmissionReferenceID.Name = "lblSubmissionReferenceID"
        Me.lblSubmissionReferenceID.Size = New System.Drawing.Size(192, 18)
        Me.lblSubmissionReferenceID.TabIndex = 63
        Me.lblSubmissionReferenceID.Text = "Submission Reference ID:"
        Me.lblSubmissionReferenceID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboLanguageOfCommunication
        '
        Me.cboLanguageOfCommunication.Location = New System.Drawing.Point(210, 29)
        Me.cboLanguageOfCommunication.Name = "cboLanguageOfCommunication"
        Me.cboLanguageOfCommunication.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboLanguageOfCommunication.Size = New System.Drawing.Size(88, 20)
        Me.cboLanguageOfCommunication.TabIndex = 1
        '
        'txtSubmissionReferenceID
        '
        Me.txtSubmissionReferenceID.agxValue = ""
        Me.txtSubmissionReferenceID.AutoSize = False
        Me.txtSubmissionReferenceID.EmptyAsNull = True
        Me.txtSubmissionReferenceID.ErrorInfo.BeepOnError = True
        Me.txtSubmissionReferenceID.ErrorInfo.ShowErrorMessage = False
        Me.txtSubmissionReferenceID.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtSubmissionReferenceID.Location = New System.Drawing.Point(210, 6)
        Me.txtSubmissionReferenceID.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtSubmissionReferenceID.MaskInfo.SkipOptional = False
        Me.txtSubmissionReferenceID.Name = "txtSubmissionReferenceID"
        Me.txtSubmissionReferenceID.Size = New System.Drawing.Size(88, 20)
        Me.txtSubmissionReferenceID.TabIndex = 0
        Me.txtSubmissionReferenceID.Tag = Nothing
        Me.txtSubmissionReferenceID.Value = ""
        '
        'tbpEmployees
        '
        Me.tbpEmployees.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpEmployees.Controls.Add(Me.btnPensionableIncome)
        Me.tbpEmployees.Controls.Add(Me.btnSelectAll)
        Me.tbpEmployees.Controls.Add(Me.lblEmployeeHeader)
        Me.tbpEmployees.Controls.Add(Me.flxMain)
        Me.tbpEmployees.Location = New System.Drawing.Point(4, 22)
        Me.tbpEmployees.Name = "tbpEmployees"
        Me.tbpEmployees.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpEmployees.Size = New System.Drawing.Size(484, 371)
        Me.tbpEmployees.TabIndex = 0
        Me.tbpEmployees.Text = "Employees"
        '
        'btnPensionableIncome
        '
        Me.btnPensionableIncome.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPensionableIncome.Appearance.Options.UseForeColor = True
        Me.btnPensionableIncome.Location = New System.Drawing.Point(314, 10)
        Me.btnPensionableIncome.Name = "btnPensionableIncome"
        Me.btnPensionableIncome.Size = New System.Drawing.Size(163, 21)
        Me.btnPensionableIncome.TabIndex = 33
        Me.btnPensionableIncome.Text = "Pensionable Income"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.Appearance.Options.UseForeColor = True
        Me.btnSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnSelectAll.Location = New System.Drawing.Point(5, 10)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnSelectAll.TabIndex = 30
        Me.btnSelectAll.Text = "&All   "
        '
        'lblEmployeeHeader
        '
        Me.lblEmployeeHeader.agxText = "Employees"
        Me.lblEmployeeHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEmployeeHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmployeeHeader.Location = New System.Drawing.Point(3, 8)
        Me.lblEmployeeHeader.Name = "lblEmployeeHeader"
        Me.lblEmployeeHeader.Size = New System.Drawing.Size(477, 24)
        Me.lblEmployeeHeader.TabIndex = 31
        Me.lblEmployeeHeader.Text = "Employees"
        Me.lblEmployeeHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxMain.ColumnInfo = "10,1,0,0,0,110,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(3, 32)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 22
        Me.flxMain.Size = New System.Drawing.Size(475, 306)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 1
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpEmployees)
        Me.tabMain.Controls.Add(Me.tbpInfo)
        Me.tabMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Location = New System.Drawing.Point(215, 18)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(492, 397)
        Me.tabMain.TabIndex = 3
        '
        'lnkCRAFileTransfer
        '
        Me.lnkCRAFileTransfer.AutoSize = True
        Me.lnkCRAFileTransfer.Location = New System.Drawing.Point(215, 418)
        Me.lnkCRAFileTransfer.Name = "lnkCRAFileTransfer"
        Me.lnkCRAFileTransfer.Size = New System.Drawing.Size(268, 13)
        Me.lnkCRAFileTransfer.TabIndex = 4
        Me.lnkCRAFileTransfer.TabStop = True
        Me.lnkCRAFileTransfer.Text = "Canada Revenue Agency - Internet file transfer (XML)"
        '
        'flxAutomationT4Summary
        '
        Me.flxAutomationT4Summary.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAutomationT4Summary.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAutomationT4Summary.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxAutomationT4Summary.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAutomationT4Summary.Location = New System.Drawing.Point(66, 496)
        Me.flxAutomationT4Summary.Name = "flxAutomationT4Summary"
        Me.flxAutomationT4Summary.Rows.DefaultSize = 20
        Me.flxAutomationT4Summary.Size = New System.Drawing.Size(50, 50)
        Me.flxAutomationT4Summary.StyleInfo = resources.GetString("flxAutomationT4Summary.StyleInfo")
        Me.flxAutomationT4Summary.TabIndex = 10
        '
        'flxAutomationT4
        '
        Me.flxAutomationT4.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAutomationT4.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAutomationT4.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxAutomationT4.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAutomationT4.Location = New System.Drawing.Point(10, 496)
        Me.flxAutomationT4.Name = "flxAutomationT4"
        Me.flxAutomationT4.Rows.DefaultSize = 20
        Me.flxAutomationT4.Size = New System.Drawing.Size(50, 50)
        Me.flxAutomationT4.StyleInfo = resources.GetString("flxAutomationT4.StyleInfo")
        Me.flxAutomationT4.TabIndex = 9
        '
        'frmT4RptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(714, 477)
        Me.Controls.Add(Me.flxAutomationT4Summary)
        Me.Controls.Add(Me.flxAutomationT4)
        Me.Controls.Add(Me.lnkCRAFileTransfer)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.grpT4Type)
        Me.Controls.Add(Me.grpYear)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmT4RptDlg"
        Me.Text = "T4 "
        CType(Me.chkT4Summary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkT4Slip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkT4SummaryBack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkT4SlipBack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYear.ResumeLayout(False)
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptions.ResumeLayout(False)
        CType(Me.chkT4SlipBox54.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCreateXML.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpT4Type.ResumeLayout(False)
        Me.tbpInfo.ResumeLayout(False)
        Me.grpRepresentativeFiling.ResumeLayout(False)
        CType(Me.txtRepresentativeBN15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepresentativeBN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFiledByRepresentative.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepresentativeID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpT4Summary.ResumeLayout(False)
        CType(Me.txtProprietor2SIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProprietor1SIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpContact.ResumeLayout(False)
        CType(Me.txtContactExtensionNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactTelephoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactEmailAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactAreaCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLanguageOfCommunication.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubmissionReferenceID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpEmployees.ResumeLayout(False)
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        CType(Me.flxAutomationT4Summary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxAutomationT4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxAutomationT4Summary As agxFlexGrid
    Friend WithEvents flxAutomationT4 As agxFlexGrid
    Friend WithEvents grpRepresentativeFiling As System.Windows.Forms.GroupBox
    Friend WithEvents txtRepresentativeBN As agxTextBoxSpecial
    Friend WithEvents chkFiledByRepresentative As GARDENIA.AECheckEdit
    Friend WithEvents lblRepresentativeID As System.Windows.Forms.Label
    Friend WithEvents txtRepresentativeID As agxTextBoxSpecial
    Friend WithEvents lblRepresentativeBN As System.Windows.Forms.Label
    Friend WithEvents btnPensionableIncome As GARDENIA.AEButton
    Friend WithEvents txtRepresentativeBN15 As agxTextBox
    Friend WithEvents lblRepresentativeBN15 As System.Windows.Forms.Label
End Class
