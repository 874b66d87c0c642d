<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmGXChequeTemplate
  Inherits frmBase

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents btnLogoBrowse As GARDENIA.AEButton
  Friend WithEvents btnReset As GARDENIA.AEButton
  Friend WithEvents btnPrintTest As GARDENIA.AEButton
  Friend WithEvents btnSave As GARDENIA.AEButton
  Friend WithEvents btnCancel As GARDENIA.AEButton
  Friend WithEvents btnLogoDelete As GARDENIA.AEButtonWithIconAndText
  Friend WithEvents btnNudgeUp As GARDENIA.AEButtonWithIcon
  Friend WithEvents btnNudgeDown As GARDENIA.AEButtonWithIcon
  Friend WithEvents btnNudgeLeft As GARDENIA.AEButtonWithIcon
  Friend WithEvents btnNudgeRight As GARDENIA.AEButtonWithIcon
  Friend WithEvents lblChSinglePayeeLine As System.Windows.Forms.Label
  Friend WithEvents chkMemoLabelShow As GARDENIA.AECheckEdit
  Friend WithEvents lblChMemo As System.Windows.Forms.Label
  Friend WithEvents chkMemoShow As GARDENIA.AECheckEdit
  Friend WithEvents chkSinglePayeeLineShow As GARDENIA.AECheckEdit
  Friend WithEvents lblDimensions As System.Windows.Forms.Label
  Friend WithEvents cboChequePaperType As GARDENIA.AEDropDownString
  Friend WithEvents txtScaleLogo As System.Windows.Forms.NumericUpDown
  Friend WithEvents lblChDate8 As System.Windows.Forms.Label
  Friend WithEvents lblChDate7 As System.Windows.Forms.Label
  Friend WithEvents lblChDate6 As System.Windows.Forms.Label
  Friend WithEvents lblChDate5 As System.Windows.Forms.Label
  Friend WithEvents lblChDate4 As System.Windows.Forms.Label
  Friend WithEvents lblChDate3 As System.Windows.Forms.Label
  Friend WithEvents lblChDate2 As System.Windows.Forms.Label
  Friend WithEvents lblChDate1 As System.Windows.Forms.Label
  Friend WithEvents txtArrowFocus As System.Windows.Forms.TextBox
  Friend WithEvents chkDateFormatShow As GARDENIA.AECheckEdit
  Friend WithEvents chkDollarSignShow As GARDENIA.AECheckEdit
  Friend WithEvents lblLogoScale As System.Windows.Forms.Label
  Friend WithEvents imgList As System.Windows.Forms.ImageList
  Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
  Friend WithEvents pnlCheque As System.Windows.Forms.Panel
  Friend WithEvents picLayout As System.Windows.Forms.PictureBox
  Friend WithEvents cboChequeDateFormat As GARDENIA.AEDropDownString
  Friend WithEvents cboChequeStubFormat As GARDENIA.AEDropDownString
  Friend WithEvents picChCompanyLogo As System.Windows.Forms.PictureBox
  Friend WithEvents txtChequeTemplateName As System.Windows.Forms.TextBox
  Friend WithEvents chkCompanyLogoShow As GARDENIA.AECheckEdit
  Friend WithEvents chkBusinessInformationShow As GARDENIA.AECheckEdit
  Friend WithEvents chkChequeNumberShow As GARDENIA.AECheckEdit
  Friend WithEvents grpPosition As System.Windows.Forms.GroupBox
  Friend WithEvents grpInclude As System.Windows.Forms.GroupBox
  Friend WithEvents grpType As System.Windows.Forms.GroupBox
  Friend WithEvents lblCheque As System.Windows.Forms.Label
  Friend WithEvents lblStub As System.Windows.Forms.Label
  Friend WithEvents lblChequeTemplateName As System.Windows.Forms.Label
  Friend WithEvents lblChChequeNumber As System.Windows.Forms.Label
  Friend WithEvents lblChBusinessInformation As System.Windows.Forms.Label
  Friend WithEvents lblChAmountWords As System.Windows.Forms.Label
  Friend WithEvents lblChAmount As System.Windows.Forms.Label
  Friend WithEvents lblChPayeeInformation As System.Windows.Forms.Label

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXChequeTemplate))
    Me.lblChequeTemplateName = New System.Windows.Forms.Label()
    Me.lblStub = New System.Windows.Forms.Label()
    Me.lblCheque = New System.Windows.Forms.Label()
    Me.grpType = New System.Windows.Forms.GroupBox()
    Me.lblDimensions = New System.Windows.Forms.Label()
    Me.picLayout = New System.Windows.Forms.PictureBox()
    Me.cboChequePaperType = New GARDENIA.AEDropDownString()
    Me.grpInclude = New System.Windows.Forms.GroupBox()
    Me.chkMemoLabelShow = New GARDENIA.AECheckEdit()
    Me.chkMemoShow = New GARDENIA.AECheckEdit()
    Me.chkSinglePayeeLineShow = New GARDENIA.AECheckEdit()
    Me.btnLogoDelete = New GARDENIA.AEButtonWithIconAndText()
    Me.cboChequeStubFormat = New GARDENIA.AEDropDownString()
    Me.cboChequeDateFormat = New GARDENIA.AEDropDownString()
    Me.btnLogoBrowse = New GARDENIA.AEButton()
    Me.chkDollarSignShow = New GARDENIA.AECheckEdit()
    Me.chkChequeNumberShow = New GARDENIA.AECheckEdit()
    Me.chkCompanyLogoShow = New GARDENIA.AECheckEdit()
    Me.chkBusinessInformationShow = New GARDENIA.AECheckEdit()
    Me.lblLogoScale = New System.Windows.Forms.Label()
    Me.txtScaleLogo = New System.Windows.Forms.NumericUpDown()
    Me.chkDateFormatShow = New GARDENIA.AECheckEdit()
    Me.grpPosition = New System.Windows.Forms.GroupBox()
    Me.pnlCheque = New System.Windows.Forms.Panel()
    Me.lblChMemo = New System.Windows.Forms.Label()
    Me.lblChSinglePayeeLine = New System.Windows.Forms.Label()
    Me.lblChDate8 = New System.Windows.Forms.Label()
    Me.lblChDate7 = New System.Windows.Forms.Label()
    Me.lblChDate6 = New System.Windows.Forms.Label()
    Me.lblChDate5 = New System.Windows.Forms.Label()
    Me.lblChDate4 = New System.Windows.Forms.Label()
    Me.lblChDate3 = New System.Windows.Forms.Label()
    Me.lblChDate2 = New System.Windows.Forms.Label()
    Me.lblChChequeNumber = New System.Windows.Forms.Label()
    Me.lblChBusinessInformation = New System.Windows.Forms.Label()
    Me.lblChPayeeInformation = New System.Windows.Forms.Label()
    Me.lblChDate1 = New System.Windows.Forms.Label()
    Me.lblChAmount = New System.Windows.Forms.Label()
    Me.lblChAmountWords = New System.Windows.Forms.Label()
    Me.picChCompanyLogo = New System.Windows.Forms.PictureBox()
    Me.btnNudgeRight = New GARDENIA.AEButtonWithIcon()
    Me.btnNudgeUp = New GARDENIA.AEButtonWithIcon()
    Me.btnNudgeDown = New GARDENIA.AEButtonWithIcon()
    Me.btnNudgeLeft = New GARDENIA.AEButtonWithIcon()
    Me.btnReset = New GARDENIA.AEButton()
    Me.txtChequeTemplateName = New System.Windows.Forms.TextBox()
    Me.btnPrintTest = New GARDENIA.AEButton()
    Me.btnSave = New GARDENIA.AEButton()
    Me.btnCancel = New GARDENIA.AEButton()
    Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
    Me.imgList = New System.Windows.Forms.ImageList(Me.components)
    Me.txtArrowFocus = New System.Windows.Forms.TextBox()
    Me.grpType.SuspendLayout()
    CType(Me.picLayout, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboChequePaperType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.grpInclude.SuspendLayout()
    CType(Me.chkMemoLabelShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkMemoShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkSinglePayeeLineShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboChequeStubFormat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboChequeDateFormat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkDollarSignShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkChequeNumberShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkCompanyLogoShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkBusinessInformationShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtScaleLogo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkDateFormatShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.grpPosition.SuspendLayout()
    Me.pnlCheque.SuspendLayout()
    CType(Me.picChCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblChequeTemplateName
    '
    Me.lblChequeTemplateName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblChequeTemplateName.Location = New System.Drawing.Point(8, 10)
    Me.lblChequeTemplateName.Name = "lblChequeTemplateName"
    Me.lblChequeTemplateName.Size = New System.Drawing.Size(144, 20)
    Me.lblChequeTemplateName.TabIndex = 0
    Me.lblChequeTemplateName.Text = "Template name:"
    Me.lblChequeTemplateName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblStub
    '
    Me.lblStub.Location = New System.Drawing.Point(216, 20)
    Me.lblStub.Name = "lblStub"
    Me.lblStub.Size = New System.Drawing.Size(56, 23)
    Me.lblStub.TabIndex = 8
    Me.lblStub.Text = "Stub:"
    Me.lblStub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblCheque
    '
    Me.lblCheque.Location = New System.Drawing.Point(216, 44)
    Me.lblCheque.Name = "lblCheque"
    Me.lblCheque.Size = New System.Drawing.Size(56, 23)
    Me.lblCheque.TabIndex = 10
    Me.lblCheque.Text = "Cheque:"
    Me.lblCheque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'grpType
    '
    Me.grpType.Controls.Add(Me.lblDimensions)
    Me.grpType.Controls.Add(Me.picLayout)
    Me.grpType.Controls.Add(Me.cboChequePaperType)
    Me.grpType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grpType.Location = New System.Drawing.Point(8, 40)
    Me.grpType.Name = "grpType"
    Me.grpType.Size = New System.Drawing.Size(352, 143)
    Me.grpType.TabIndex = 2
    Me.grpType.TabStop = False
    Me.grpType.Text = "1. Select the type of cheque paper"
    '
    'lblDimensions
    '
    Me.lblDimensions.Location = New System.Drawing.Point(12, 60)
    Me.lblDimensions.Name = "lblDimensions"
    Me.lblDimensions.Size = New System.Drawing.Size(260, 20)
    Me.lblDimensions.TabIndex = 16
    Me.lblDimensions.Text = "Dimensions"
    '
    'picLayout
    '
    Me.picLayout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.picLayout.Location = New System.Drawing.Point(284, 24)
    Me.picLayout.Name = "picLayout"
    Me.picLayout.Size = New System.Drawing.Size(59, 71)
    Me.picLayout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picLayout.TabIndex = 14
    Me.picLayout.TabStop = False
    '
    'cboChequePaperType
    '
    Me.cboChequePaperType.Location = New System.Drawing.Point(12, 24)
    Me.cboChequePaperType.Name = "cboChequePaperType"
    Me.cboChequePaperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboChequePaperType.Size = New System.Drawing.Size(264, 20)
    Me.cboChequePaperType.TabIndex = 2
    '
    'grpInclude
    '
    Me.grpInclude.Controls.Add(Me.chkMemoLabelShow)
    Me.grpInclude.Controls.Add(Me.chkMemoShow)
    Me.grpInclude.Controls.Add(Me.chkSinglePayeeLineShow)
    Me.grpInclude.Controls.Add(Me.btnLogoDelete)
    Me.grpInclude.Controls.Add(Me.cboChequeStubFormat)
    Me.grpInclude.Controls.Add(Me.cboChequeDateFormat)
    Me.grpInclude.Controls.Add(Me.btnLogoBrowse)
    Me.grpInclude.Controls.Add(Me.lblCheque)
    Me.grpInclude.Controls.Add(Me.lblStub)
    Me.grpInclude.Controls.Add(Me.chkDollarSignShow)
    Me.grpInclude.Controls.Add(Me.chkChequeNumberShow)
    Me.grpInclude.Controls.Add(Me.chkCompanyLogoShow)
    Me.grpInclude.Controls.Add(Me.chkBusinessInformationShow)
    Me.grpInclude.Controls.Add(Me.lblLogoScale)
    Me.grpInclude.Controls.Add(Me.txtScaleLogo)
    Me.grpInclude.Controls.Add(Me.chkDateFormatShow)
    Me.grpInclude.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grpInclude.Location = New System.Drawing.Point(368, 40)
    Me.grpInclude.Name = "grpInclude"
    Me.grpInclude.Size = New System.Drawing.Size(392, 143)
    Me.grpInclude.TabIndex = 3
    Me.grpInclude.TabStop = False
    Me.grpInclude.Text = "2. Select the fields to include"
    '
    'chkMemoLabelShow
    '
    Me.chkMemoLabelShow.Location = New System.Drawing.Point(80, 42)
    Me.chkMemoLabelShow.Name = "chkMemoLabelShow"
    Me.chkMemoLabelShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkMemoLabelShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkMemoLabelShow.Properties.AutoWidth = True
    Me.chkMemoLabelShow.Properties.Caption = "!!Memo label!!"
    Me.chkMemoLabelShow.Properties.FullFocusRect = True
    Me.chkMemoLabelShow.Size = New System.Drawing.Size(91, 19)
    Me.chkMemoLabelShow.TabIndex = 2
    '
    'chkMemoShow
    '
    Me.chkMemoShow.Location = New System.Drawing.Point(11, 42)
    Me.chkMemoShow.Name = "chkMemoShow"
    Me.chkMemoShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkMemoShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkMemoShow.Properties.AutoWidth = True
    Me.chkMemoShow.Properties.Caption = "!!Memo!!"
    Me.chkMemoShow.Properties.FullFocusRect = True
    Me.chkMemoShow.Size = New System.Drawing.Size(66, 19)
    Me.chkMemoShow.TabIndex = 1
    '
    'chkSinglePayeeLineShow
    '
    Me.chkSinglePayeeLineShow.Location = New System.Drawing.Point(11, 99)
    Me.chkSinglePayeeLineShow.Name = "chkSinglePayeeLineShow"
    Me.chkSinglePayeeLineShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkSinglePayeeLineShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkSinglePayeeLineShow.Properties.AutoWidth = True
    Me.chkSinglePayeeLineShow.Properties.Caption = "Single payee line"
    Me.chkSinglePayeeLineShow.Properties.FullFocusRect = True
    Me.chkSinglePayeeLineShow.Size = New System.Drawing.Size(102, 19)
    Me.chkSinglePayeeLineShow.TabIndex = 6
    '
    'btnLogoDelete
    '
    Me.btnLogoDelete.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnLogoDelete.Appearance.Options.UseForeColor = True
    Me.btnLogoDelete.Image = CType(resources.GetObject("btnLogoDelete.Image"), System.Drawing.Image)
    Me.btnLogoDelete.Location = New System.Drawing.Point(236, 115)
    Me.btnLogoDelete.Name = "btnLogoDelete"
    Me.btnLogoDelete.Size = New System.Drawing.Size(75, 23)
    Me.btnLogoDelete.TabIndex = 14
    Me.btnLogoDelete.Text = "&Delete"
    '
    'cboChequeStubFormat
    '
    Me.cboChequeStubFormat.Location = New System.Drawing.Point(268, 20)
    Me.cboChequeStubFormat.Name = "cboChequeStubFormat"
    Me.cboChequeStubFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboChequeStubFormat.Size = New System.Drawing.Size(112, 20)
    Me.cboChequeStubFormat.TabIndex = 9
    '
    'cboChequeDateFormat
    '
    Me.cboChequeDateFormat.Location = New System.Drawing.Point(268, 44)
    Me.cboChequeDateFormat.Name = "cboChequeDateFormat"
    Me.cboChequeDateFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboChequeDateFormat.Size = New System.Drawing.Size(112, 20)
    Me.cboChequeDateFormat.TabIndex = 11
    '
    'btnLogoBrowse
    '
    Me.btnLogoBrowse.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnLogoBrowse.Appearance.Options.UseForeColor = True
    Me.btnLogoBrowse.Location = New System.Drawing.Point(157, 115)
    Me.btnLogoBrowse.Name = "btnLogoBrowse"
    Me.btnLogoBrowse.Size = New System.Drawing.Size(75, 23)
    Me.btnLogoBrowse.TabIndex = 13
    Me.btnLogoBrowse.Text = "&Browse..."
    '
    'chkDollarSignShow
    '
    Me.chkDollarSignShow.Location = New System.Drawing.Point(122, 80)
    Me.chkDollarSignShow.Name = "chkDollarSignShow"
    Me.chkDollarSignShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkDollarSignShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkDollarSignShow.Properties.AutoWidth = True
    Me.chkDollarSignShow.Properties.Caption = "$"
    Me.chkDollarSignShow.Properties.FullFocusRect = True
    Me.chkDollarSignShow.Size = New System.Drawing.Size(28, 19)
    Me.chkDollarSignShow.TabIndex = 5
    '
    'chkChequeNumberShow
    '
    Me.chkChequeNumberShow.Location = New System.Drawing.Point(11, 23)
    Me.chkChequeNumberShow.Name = "chkChequeNumberShow"
    Me.chkChequeNumberShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkChequeNumberShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkChequeNumberShow.Properties.AutoWidth = True
    Me.chkChequeNumberShow.Properties.Caption = "Cheque number"
    Me.chkChequeNumberShow.Properties.FullFocusRect = True
    Me.chkChequeNumberShow.Size = New System.Drawing.Size(98, 19)
    Me.chkChequeNumberShow.TabIndex = 0
    '
    'chkCompanyLogoShow
    '
    Me.chkCompanyLogoShow.Location = New System.Drawing.Point(11, 118)
    Me.chkCompanyLogoShow.Name = "chkCompanyLogoShow"
    Me.chkCompanyLogoShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkCompanyLogoShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkCompanyLogoShow.Properties.AutoWidth = True
    Me.chkCompanyLogoShow.Properties.Caption = "Company logo"
    Me.chkCompanyLogoShow.Properties.FullFocusRect = True
    Me.chkCompanyLogoShow.Size = New System.Drawing.Size(90, 19)
    Me.chkCompanyLogoShow.TabIndex = 7
    '
    'chkBusinessInformationShow
    '
    Me.chkBusinessInformationShow.Location = New System.Drawing.Point(11, 61)
    Me.chkBusinessInformationShow.Name = "chkBusinessInformationShow"
    Me.chkBusinessInformationShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkBusinessInformationShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkBusinessInformationShow.Properties.AutoWidth = True
    Me.chkBusinessInformationShow.Properties.Caption = "Business information"
    Me.chkBusinessInformationShow.Properties.FullFocusRect = True
    Me.chkBusinessInformationShow.Size = New System.Drawing.Size(120, 19)
    Me.chkBusinessInformationShow.TabIndex = 3
    '
    'lblLogoScale
    '
    Me.lblLogoScale.Location = New System.Drawing.Point(280, 91)
    Me.lblLogoScale.Name = "lblLogoScale"
    Me.lblLogoScale.Size = New System.Drawing.Size(100, 23)
    Me.lblLogoScale.TabIndex = 12
    Me.lblLogoScale.Text = "Scale logo"
    Me.lblLogoScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtScaleLogo
    '
    Me.txtScaleLogo.Location = New System.Drawing.Point(324, 115)
    Me.txtScaleLogo.Name = "txtScaleLogo"
    Me.txtScaleLogo.Size = New System.Drawing.Size(56, 21)
    Me.txtScaleLogo.TabIndex = 15
    Me.txtScaleLogo.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'chkDateFormatShow
    '
    Me.chkDateFormatShow.Location = New System.Drawing.Point(11, 80)
    Me.chkDateFormatShow.Name = "chkDateFormatShow"
    Me.chkDateFormatShow.Properties.Appearance.Options.UseTextOptions = True
    Me.chkDateFormatShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.chkDateFormatShow.Properties.AutoWidth = True
    Me.chkDateFormatShow.Properties.Caption = "Date format"
    Me.chkDateFormatShow.Properties.FullFocusRect = True
    Me.chkDateFormatShow.Size = New System.Drawing.Size(80, 19)
    Me.chkDateFormatShow.TabIndex = 4
    '
    'grpPosition
    '
    Me.grpPosition.Controls.Add(Me.pnlCheque)
    Me.grpPosition.Controls.Add(Me.btnNudgeRight)
    Me.grpPosition.Controls.Add(Me.btnNudgeUp)
    Me.grpPosition.Controls.Add(Me.btnNudgeDown)
    Me.grpPosition.Controls.Add(Me.btnNudgeLeft)
    Me.grpPosition.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grpPosition.Location = New System.Drawing.Point(8, 190)
    Me.grpPosition.Name = "grpPosition"
    Me.grpPosition.Size = New System.Drawing.Size(752, 241)
    Me.grpPosition.TabIndex = 4
    Me.grpPosition.TabStop = False
    Me.grpPosition.Text = "3. Reposition the cheque fields with your mouse or the arrow buttons to adjust the printed position"
    '
    'pnlCheque
    '
    Me.pnlCheque.BackColor = System.Drawing.Color.PaleGoldenrod
    Me.pnlCheque.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.pnlCheque.Controls.Add(Me.lblChMemo)
    Me.pnlCheque.Controls.Add(Me.lblChSinglePayeeLine)
    Me.pnlCheque.Controls.Add(Me.lblChDate8)
    Me.pnlCheque.Controls.Add(Me.lblChDate7)
    Me.pnlCheque.Controls.Add(Me.lblChDate6)
    Me.pnlCheque.Controls.Add(Me.lblChDate5)
    Me.pnlCheque.Controls.Add(Me.lblChDate4)
    Me.pnlCheque.Controls.Add(Me.lblChDate3)
    Me.pnlCheque.Controls.Add(Me.lblChDate2)
    Me.pnlCheque.Controls.Add(Me.lblChChequeNumber)
    Me.pnlCheque.Controls.Add(Me.lblChBusinessInformation)
    Me.pnlCheque.Controls.Add(Me.lblChPayeeInformation)
    Me.pnlCheque.Controls.Add(Me.lblChDate1)
    Me.pnlCheque.Controls.Add(Me.lblChAmount)
    Me.pnlCheque.Controls.Add(Me.lblChAmountWords)
    Me.pnlCheque.Controls.Add(Me.picChCompanyLogo)
    Me.pnlCheque.Location = New System.Drawing.Point(8, 19)
    Me.pnlCheque.Name = "pnlCheque"
    Me.pnlCheque.Size = New System.Drawing.Size(618, 212)
    Me.pnlCheque.TabIndex = 28
    '
    'lblChMemo
    '
    Me.lblChMemo.BackColor = System.Drawing.Color.White
    Me.lblChMemo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChMemo.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.lblChMemo.Location = New System.Drawing.Point(4, 185)
    Me.lblChMemo.Name = "lblChMemo"
    Me.lblChMemo.Size = New System.Drawing.Size(180, 16)
    Me.lblChMemo.TabIndex = 24
    Me.lblChMemo.Text = "Memo"
    '
    'lblChSinglePayeeLine
    '
    Me.lblChSinglePayeeLine.BackColor = System.Drawing.Color.White
    Me.lblChSinglePayeeLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChSinglePayeeLine.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.lblChSinglePayeeLine.Location = New System.Drawing.Point(4, 164)
    Me.lblChSinglePayeeLine.Name = "lblChSinglePayeeLine"
    Me.lblChSinglePayeeLine.Size = New System.Drawing.Size(180, 16)
    Me.lblChSinglePayeeLine.TabIndex = 23
    Me.lblChSinglePayeeLine.Text = "Payee Joe"
    '
    'lblChDate8
    '
    Me.lblChDate8.BackColor = System.Drawing.Color.White
    Me.lblChDate8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate8.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate8.Location = New System.Drawing.Point(394, 104)
    Me.lblChDate8.Name = "lblChDate8"
    Me.lblChDate8.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate8.TabIndex = 22
    Me.lblChDate8.Text = "M"
    Me.lblChDate8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChDate7
    '
    Me.lblChDate7.BackColor = System.Drawing.Color.White
    Me.lblChDate7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate7.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate7.Location = New System.Drawing.Point(374, 104)
    Me.lblChDate7.Name = "lblChDate7"
    Me.lblChDate7.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate7.TabIndex = 21
    Me.lblChDate7.Text = "M"
    Me.lblChDate7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChDate6
    '
    Me.lblChDate6.BackColor = System.Drawing.Color.White
    Me.lblChDate6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate6.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate6.Location = New System.Drawing.Point(354, 104)
    Me.lblChDate6.Name = "lblChDate6"
    Me.lblChDate6.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate6.TabIndex = 20
    Me.lblChDate6.Text = "M"
    Me.lblChDate6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChDate5
    '
    Me.lblChDate5.BackColor = System.Drawing.Color.White
    Me.lblChDate5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate5.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate5.Location = New System.Drawing.Point(334, 104)
    Me.lblChDate5.Name = "lblChDate5"
    Me.lblChDate5.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate5.TabIndex = 19
    Me.lblChDate5.Text = "M"
    Me.lblChDate5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChDate4
    '
    Me.lblChDate4.BackColor = System.Drawing.Color.White
    Me.lblChDate4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate4.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate4.Location = New System.Drawing.Point(314, 104)
    Me.lblChDate4.Name = "lblChDate4"
    Me.lblChDate4.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate4.TabIndex = 18
    Me.lblChDate4.Text = "M"
    Me.lblChDate4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChDate3
    '
    Me.lblChDate3.BackColor = System.Drawing.Color.White
    Me.lblChDate3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate3.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate3.Location = New System.Drawing.Point(294, 104)
    Me.lblChDate3.Name = "lblChDate3"
    Me.lblChDate3.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate3.TabIndex = 17
    Me.lblChDate3.Text = "M"
    Me.lblChDate3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChDate2
    '
    Me.lblChDate2.BackColor = System.Drawing.Color.White
    Me.lblChDate2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate2.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate2.Location = New System.Drawing.Point(274, 104)
    Me.lblChDate2.Name = "lblChDate2"
    Me.lblChDate2.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate2.TabIndex = 16
    Me.lblChDate2.Text = "M"
    Me.lblChDate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChChequeNumber
    '
    Me.lblChChequeNumber.BackColor = System.Drawing.Color.White
    Me.lblChChequeNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChChequeNumber.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblChChequeNumber.Location = New System.Drawing.Point(252, 4)
    Me.lblChChequeNumber.Name = "lblChChequeNumber"
    Me.lblChChequeNumber.Size = New System.Drawing.Size(76, 16)
    Me.lblChChequeNumber.TabIndex = 6
    Me.lblChChequeNumber.Text = "100"
    Me.lblChChequeNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblChBusinessInformation
    '
    Me.lblChBusinessInformation.BackColor = System.Drawing.Color.White
    Me.lblChBusinessInformation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChBusinessInformation.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.lblChBusinessInformation.Location = New System.Drawing.Point(60, 4)
    Me.lblChBusinessInformation.Name = "lblChBusinessInformation"
    Me.lblChBusinessInformation.Size = New System.Drawing.Size(180, 54)
    Me.lblChBusinessInformation.TabIndex = 5
    Me.lblChBusinessInformation.Text = "Pat Sample"
    '
    'lblChPayeeInformation
    '
    Me.lblChPayeeInformation.BackColor = System.Drawing.Color.White
    Me.lblChPayeeInformation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChPayeeInformation.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.lblChPayeeInformation.Location = New System.Drawing.Point(4, 104)
    Me.lblChPayeeInformation.Name = "lblChPayeeInformation"
    Me.lblChPayeeInformation.Size = New System.Drawing.Size(180, 54)
    Me.lblChPayeeInformation.TabIndex = 4
    Me.lblChPayeeInformation.Text = "Payee Joe"
    '
    'lblChDate1
    '
    Me.lblChDate1.BackColor = System.Drawing.Color.White
    Me.lblChDate1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChDate1.Font = New System.Drawing.Font("Tahoma", 6.0!)
    Me.lblChDate1.Location = New System.Drawing.Point(256, 104)
    Me.lblChDate1.Name = "lblChDate1"
    Me.lblChDate1.Size = New System.Drawing.Size(11, 14)
    Me.lblChDate1.TabIndex = 3
    Me.lblChDate1.Text = "M"
    Me.lblChDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblChAmount
    '
    Me.lblChAmount.BackColor = System.Drawing.Color.White
    Me.lblChAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChAmount.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.lblChAmount.Location = New System.Drawing.Point(340, 26)
    Me.lblChAmount.Name = "lblChAmount"
    Me.lblChAmount.Size = New System.Drawing.Size(96, 16)
    Me.lblChAmount.TabIndex = 2
    Me.lblChAmount.Text = "$9,999.00"
    Me.lblChAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblChAmountWords
    '
    Me.lblChAmountWords.BackColor = System.Drawing.Color.White
    Me.lblChAmountWords.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblChAmountWords.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.lblChAmountWords.Location = New System.Drawing.Point(4, 82)
    Me.lblChAmountWords.Name = "lblChAmountWords"
    Me.lblChAmountWords.Size = New System.Drawing.Size(408, 16)
    Me.lblChAmountWords.TabIndex = 0
    Me.lblChAmountWords.Text = "*** Nine Thousand Nine hundred And Ninety-Nine ***"
    Me.lblChAmountWords.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'picChCompanyLogo
    '
    Me.picChCompanyLogo.BackColor = System.Drawing.Color.White
    Me.picChCompanyLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.picChCompanyLogo.Location = New System.Drawing.Point(4, 4)
    Me.picChCompanyLogo.Name = "picChCompanyLogo"
    Me.picChCompanyLogo.Size = New System.Drawing.Size(54, 54)
    Me.picChCompanyLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picChCompanyLogo.TabIndex = 15
    Me.picChCompanyLogo.TabStop = False
    '
    'btnNudgeRight
    '
    Me.btnNudgeRight.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnNudgeRight.Appearance.Options.UseForeColor = True
    Me.btnNudgeRight.Image = CType(resources.GetObject("btnNudgeRight.Image"), System.Drawing.Image)
    Me.btnNudgeRight.Location = New System.Drawing.Point(707, 42)
    Me.btnNudgeRight.Name = "btnNudgeRight"
    Me.btnNudgeRight.Size = New System.Drawing.Size(28, 24)
    Me.btnNudgeRight.TabIndex = 22
    '
    'btnNudgeUp
    '
    Me.btnNudgeUp.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnNudgeUp.Appearance.Options.UseForeColor = True
    Me.btnNudgeUp.Image = CType(resources.GetObject("btnNudgeUp.Image"), System.Drawing.Image)
    Me.btnNudgeUp.Location = New System.Drawing.Point(679, 18)
    Me.btnNudgeUp.Name = "btnNudgeUp"
    Me.btnNudgeUp.Size = New System.Drawing.Size(28, 24)
    Me.btnNudgeUp.TabIndex = 20
    '
    'btnNudgeDown
    '
    Me.btnNudgeDown.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnNudgeDown.Appearance.Options.UseForeColor = True
    Me.btnNudgeDown.Image = CType(resources.GetObject("btnNudgeDown.Image"), System.Drawing.Image)
    Me.btnNudgeDown.Location = New System.Drawing.Point(679, 66)
    Me.btnNudgeDown.Name = "btnNudgeDown"
    Me.btnNudgeDown.Size = New System.Drawing.Size(28, 24)
    Me.btnNudgeDown.TabIndex = 23
    '
    'btnNudgeLeft
    '
    Me.btnNudgeLeft.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnNudgeLeft.Appearance.Options.UseForeColor = True
    Me.btnNudgeLeft.Image = CType(resources.GetObject("btnNudgeLeft.Image"), System.Drawing.Image)
    Me.btnNudgeLeft.Location = New System.Drawing.Point(651, 42)
    Me.btnNudgeLeft.Name = "btnNudgeLeft"
    Me.btnNudgeLeft.Size = New System.Drawing.Size(28, 24)
    Me.btnNudgeLeft.TabIndex = 21
    '
    'btnReset
    '
    Me.btnReset.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnReset.Appearance.Options.UseForeColor = True
    Me.btnReset.Location = New System.Drawing.Point(8, 439)
    Me.btnReset.Name = "btnReset"
    Me.btnReset.Size = New System.Drawing.Size(180, 23)
    Me.btnReset.TabIndex = 24
    Me.btnReset.Text = "&Reset to Defaults"
    '
    'txtChequeTemplateName
    '
    Me.txtChequeTemplateName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtChequeTemplateName.Location = New System.Drawing.Point(156, 10)
    Me.txtChequeTemplateName.Name = "txtChequeTemplateName"
    Me.txtChequeTemplateName.Size = New System.Drawing.Size(216, 21)
    Me.txtChequeTemplateName.TabIndex = 1
    '
    'btnPrintTest
    '
    Me.btnPrintTest.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnPrintTest.Appearance.Options.UseForeColor = True
    Me.btnPrintTest.Location = New System.Drawing.Point(494, 439)
    Me.btnPrintTest.Name = "btnPrintTest"
    Me.btnPrintTest.Size = New System.Drawing.Size(108, 23)
    Me.btnPrintTest.TabIndex = 100
    Me.btnPrintTest.Text = "&Print Test"
    '
    'btnSave
    '
    Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnSave.Appearance.Options.UseForeColor = True
    Me.btnSave.Location = New System.Drawing.Point(607, 439)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(75, 23)
    Me.btnSave.TabIndex = 101
    Me.btnSave.Text = "&Save"
    '
    'btnCancel
    '
    Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnCancel.Appearance.Options.UseForeColor = True
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(687, 439)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 102
    Me.btnCancel.Text = "&Cancel"
    '
    'imgList
    '
    Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.imgList.TransparentColor = System.Drawing.Color.Transparent
    Me.imgList.Images.SetKeyName(0, "")
    Me.imgList.Images.SetKeyName(1, "")
    Me.imgList.Images.SetKeyName(2, "")
    Me.imgList.Images.SetKeyName(3, "")
    '
    'txtArrowFocus
    '
    Me.txtArrowFocus.Location = New System.Drawing.Point(776, 44)
    Me.txtArrowFocus.Name = "txtArrowFocus"
    Me.txtArrowFocus.Size = New System.Drawing.Size(56, 21)
    Me.txtArrowFocus.TabIndex = 103
    Me.txtArrowFocus.TabStop = False
    '
    'frmGXChequeTemplate
    '
    Me.AEDialog = True
    Me.AEAutoResizeNoGrids = True
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(768, 468)
    Me.Controls.Add(Me.txtArrowFocus)
    Me.Controls.Add(Me.txtChequeTemplateName)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnSave)
    Me.Controls.Add(Me.btnPrintTest)
    Me.Controls.Add(Me.grpType)
    Me.Controls.Add(Me.lblChequeTemplateName)
    Me.Controls.Add(Me.grpPosition)
    Me.Controls.Add(Me.grpInclude)
    Me.Controls.Add(Me.btnReset)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.KeyPreview = True
    Me.Menu = Me.MainMenu1
    Me.Name = "frmGXChequeTemplate"
    Me.Text = "Cheque Designer (<ChequeTemplateName>)"
    Me.grpType.ResumeLayout(False)
    CType(Me.picLayout, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboChequePaperType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grpInclude.ResumeLayout(False)
    CType(Me.chkMemoLabelShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkMemoShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkSinglePayeeLineShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboChequeStubFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboChequeDateFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkDollarSignShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkChequeNumberShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkCompanyLogoShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkBusinessInformationShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtScaleLogo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkDateFormatShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grpPosition.ResumeLayout(False)
    Me.pnlCheque.ResumeLayout(False)
    CType(Me.picChCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
