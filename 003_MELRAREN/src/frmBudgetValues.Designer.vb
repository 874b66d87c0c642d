<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBudgetValues
  Inherits MELRAREN.frmBaseDevX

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
    Me.components = New System.ComponentModel.Container
    Me.txtAmount12 = New GARDENIA.AETextEditSpecial
    Me.txtAmount11 = New GARDENIA.AETextEditSpecial
    Me.txtAmount1 = New GARDENIA.AETextEditSpecial
    Me.txtAmount10 = New GARDENIA.AETextEditSpecial
    Me.txtAmount2 = New GARDENIA.AETextEditSpecial
    Me.txtAmount9 = New GARDENIA.AETextEditSpecial
    Me.txtAmount3 = New GARDENIA.AETextEditSpecial
    Me.txtAmount4 = New GARDENIA.AETextEditSpecial
    Me.txtAmount8 = New GARDENIA.AETextEditSpecial
    Me.txtAmount5 = New GARDENIA.AETextEditSpecial
    Me.txtAmount6 = New GARDENIA.AETextEditSpecial
    Me.txtAmount7 = New GARDENIA.AETextEditSpecial
    Me.radPeriod = New DevExpress.XtraEditors.RadioGroup
    Me.lblHeader = New DevExpress.XtraEditors.LabelControl
    Me.btnCancel = New GARDENIA.AEButtonSpecial
    Me.btnOk = New GARDENIA.AEButtonSpecial
    Me.pnlMain = New DevExpress.XtraEditors.PanelControl
    Me.txtNotes = New System.Windows.Forms.TextBox
    Me.lblNotes = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount12 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount11 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount10 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount9 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount8 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount7 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount6 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount5 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount4 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount3 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount2 = New DevExpress.XtraEditors.LabelControl
    Me.lblAmount1 = New DevExpress.XtraEditors.LabelControl
    Me.valIdator = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
    CType(Me.txtAmount12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmount7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.radPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlMain.SuspendLayout()
    CType(Me.valIdator, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtAmount12
    '
    Me.txtAmount12.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount12.EditValue = "9999.00"
    Me.txtAmount12.Location = New System.Drawing.Point(264, 255)
    Me.txtAmount12.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount12.Name = "txtAmount12"
    Me.txtAmount12.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount12.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount12.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount12.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount12.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount12.TabIndex = 13
    '
    'txtAmount11
    '
    Me.txtAmount11.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount11.EditValue = "9999.00"
    Me.txtAmount11.Location = New System.Drawing.Point(264, 229)
    Me.txtAmount11.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount11.Name = "txtAmount11"
    Me.txtAmount11.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount11.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount11.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount11.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount11.TabIndex = 12
    '
    'txtAmount1
    '
    Me.txtAmount1.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount1.EditValue = "9999.00"
    Me.txtAmount1.Location = New System.Drawing.Point(94, 125)
    Me.txtAmount1.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount1.Name = "txtAmount1"
    Me.txtAmount1.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount1.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount1.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount1.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount1.TabIndex = 2
    '
    'txtAmount10
    '
    Me.txtAmount10.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount10.EditValue = "9999.00"
    Me.txtAmount10.Location = New System.Drawing.Point(264, 203)
    Me.txtAmount10.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount10.Name = "txtAmount10"
    Me.txtAmount10.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount10.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount10.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount10.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount10.TabIndex = 11
    '
    'txtAmount2
    '
    Me.txtAmount2.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount2.EditValue = "9999.00"
    Me.txtAmount2.Location = New System.Drawing.Point(94, 151)
    Me.txtAmount2.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount2.Name = "txtAmount2"
    Me.txtAmount2.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount2.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount2.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount2.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount2.TabIndex = 3
    '
    'txtAmount9
    '
    Me.txtAmount9.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount9.EditValue = "9999.00"
    Me.txtAmount9.Location = New System.Drawing.Point(264, 177)
    Me.txtAmount9.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount9.Name = "txtAmount9"
    Me.txtAmount9.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount9.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount9.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount9.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount9.TabIndex = 10
    '
    'txtAmount3
    '
    Me.txtAmount3.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount3.EditValue = "9999.00"
    Me.txtAmount3.Location = New System.Drawing.Point(94, 177)
    Me.txtAmount3.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount3.Name = "txtAmount3"
    Me.txtAmount3.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount3.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount3.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount3.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount3.TabIndex = 4
    '
    'txtAmount4
    '
    Me.txtAmount4.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount4.EditValue = "9999.00"
    Me.txtAmount4.Location = New System.Drawing.Point(94, 203)
    Me.txtAmount4.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount4.Name = "txtAmount4"
    Me.txtAmount4.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount4.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount4.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount4.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount4.TabIndex = 5
    '
    'txtAmount8
    '
    Me.txtAmount8.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount8.EditValue = "9999.00"
    Me.txtAmount8.Location = New System.Drawing.Point(264, 151)
    Me.txtAmount8.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount8.Name = "txtAmount8"
    Me.txtAmount8.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount8.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount8.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount8.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount8.TabIndex = 9
    '
    'txtAmount5
    '
    Me.txtAmount5.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount5.EditValue = "9999.00"
    Me.txtAmount5.Location = New System.Drawing.Point(94, 229)
    Me.txtAmount5.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount5.Name = "txtAmount5"
    Me.txtAmount5.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount5.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount5.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount5.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount5.TabIndex = 6
    '
    'txtAmount6
    '
    Me.txtAmount6.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount6.EditValue = "9999.00"
    Me.txtAmount6.Location = New System.Drawing.Point(94, 255)
    Me.txtAmount6.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount6.Name = "txtAmount6"
    Me.txtAmount6.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount6.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount6.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount6.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount6.TabIndex = 7
    '
    'txtAmount7
    '
    Me.txtAmount7.AESpecialType = GARDENIA.AETextEditSpecial.menmSpecialTypes.DollarValue
    Me.txtAmount7.EditValue = "9999.00"
    Me.txtAmount7.Location = New System.Drawing.Point(264, 125)
    Me.txtAmount7.MaximumSize = New System.Drawing.Size(80, 0)
    Me.txtAmount7.Name = "txtAmount7"
    Me.txtAmount7.Properties.Appearance.Options.UseTextOptions = True
    Me.txtAmount7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.txtAmount7.Properties.DisplayFormat.FormatString = "##,###,##0.00;"
    Me.txtAmount7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.txtAmount7.Properties.Mask.EditMask = "##,###,##0.00;"
    Me.txtAmount7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
    Me.txtAmount7.Size = New System.Drawing.Size(80, 22)
    Me.txtAmount7.TabIndex = 8
    '
    'radPeriod
    '
    Me.radPeriod.Location = New System.Drawing.Point(12, 40)
    Me.radPeriod.Name = "radPeriod"
    Me.radPeriod.Properties.Appearance.Options.UseFont = True
    Me.radPeriod.Properties.AppearanceDisabled.Options.UseFont = True
    Me.radPeriod.Properties.AppearanceFocused.Options.UseFont = True
    Me.radPeriod.Properties.AppearanceReadOnly.Options.UseFont = True
    Me.radPeriod.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.radPeriod.Size = New System.Drawing.Size(348, 70)
    Me.radPeriod.TabIndex = 1
    '
    'lblHeader
    '
    Me.lblHeader.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblHeader.Location = New System.Drawing.Point(12, 12)
    Me.lblHeader.Name = "lblHeader"
    Me.lblHeader.Size = New System.Drawing.Size(137, 15)
    Me.lblHeader.TabIndex = 0
    Me.lblHeader.Text = "!!Specify budget details!!"
    '
    'btnCancel
    '
    Me.btnCancel.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.Cancel
    Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnCancel.Appearance.Options.UseForeColor = True
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(295, 407)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(65, 23)
    Me.btnCancel.TabIndex = 16
    Me.btnCancel.Text = "&Cancel"
    '
    'btnOk
    '
    Me.btnOk.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.Save
    Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
    Me.btnOk.Appearance.Options.UseForeColor = True
    Me.btnOk.Location = New System.Drawing.Point(224, 407)
    Me.btnOk.Name = "btnOk"
    Me.btnOk.Size = New System.Drawing.Size(65, 23)
    Me.btnOk.TabIndex = 15
    Me.btnOk.Text = "&OK"
    '
    'pnlMain
    '
    Me.pnlMain.Appearance.BackColor = System.Drawing.Color.White
    Me.pnlMain.Appearance.BorderColor = System.Drawing.Color.DimGray
    Me.pnlMain.Appearance.Options.UseBackColor = True
    Me.pnlMain.Appearance.Options.UseBorderColor = True
    Me.pnlMain.Appearance.Options.UseFont = True
    Me.pnlMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
    Me.pnlMain.Controls.Add(Me.txtNotes)
    Me.pnlMain.Controls.Add(Me.lblNotes)
    Me.pnlMain.Controls.Add(Me.lblAmount12)
    Me.pnlMain.Controls.Add(Me.lblAmount11)
    Me.pnlMain.Controls.Add(Me.lblAmount10)
    Me.pnlMain.Controls.Add(Me.lblAmount9)
    Me.pnlMain.Controls.Add(Me.lblAmount8)
    Me.pnlMain.Controls.Add(Me.lblAmount7)
    Me.pnlMain.Controls.Add(Me.lblAmount6)
    Me.pnlMain.Controls.Add(Me.lblAmount5)
    Me.pnlMain.Controls.Add(Me.lblAmount4)
    Me.pnlMain.Controls.Add(Me.lblAmount3)
    Me.pnlMain.Controls.Add(Me.lblAmount2)
    Me.pnlMain.Controls.Add(Me.lblAmount1)
    Me.pnlMain.Controls.Add(Me.lblHeader)
    Me.pnlMain.Controls.Add(Me.btnOk)
    Me.pnlMain.Controls.Add(Me.radPeriod)
    Me.pnlMain.Controls.Add(Me.txtAmount12)
    Me.pnlMain.Controls.Add(Me.btnCancel)
    Me.pnlMain.Controls.Add(Me.txtAmount11)
    Me.pnlMain.Controls.Add(Me.txtAmount7)
    Me.pnlMain.Controls.Add(Me.txtAmount1)
    Me.pnlMain.Controls.Add(Me.txtAmount6)
    Me.pnlMain.Controls.Add(Me.txtAmount10)
    Me.pnlMain.Controls.Add(Me.txtAmount5)
    Me.pnlMain.Controls.Add(Me.txtAmount2)
    Me.pnlMain.Controls.Add(Me.txtAmount8)
    Me.pnlMain.Controls.Add(Me.txtAmount9)
    Me.pnlMain.Controls.Add(Me.txtAmount4)
    Me.pnlMain.Controls.Add(Me.txtAmount3)
    Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlMain.Location = New System.Drawing.Point(0, 0)
    Me.pnlMain.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
    Me.pnlMain.LookAndFeel.UseDefaultLookAndFeel = False
    Me.pnlMain.Name = "pnlMain"
    Me.pnlMain.Size = New System.Drawing.Size(372, 443)
    Me.pnlMain.TabIndex = 0
    '
    'txtNotes
    '
    Me.txtNotes.Location = New System.Drawing.Point(12, 317)
    Me.txtNotes.Multiline = True
    Me.txtNotes.Name = "txtNotes"
    Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtNotes.Size = New System.Drawing.Size(348, 56)
    Me.txtNotes.TabIndex = 14
    '
    'lblNotes
    '
    Me.lblNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblNotes.Location = New System.Drawing.Point(12, 298)
    Me.lblNotes.Name = "lblNotes"
    Me.lblNotes.Size = New System.Drawing.Size(80, 13)
    Me.lblNotes.TabIndex = 24
    Me.lblNotes.Text = "Notes"
    '
    'lblAmount12
    '
    Me.lblAmount12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount12.Location = New System.Drawing.Point(193, 256)
    Me.lblAmount12.Name = "lblAmount12"
    Me.lblAmount12.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount12.TabIndex = 23
    Me.lblAmount12.Text = "Period 12:"
    '
    'lblAmount11
    '
    Me.lblAmount11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount11.Location = New System.Drawing.Point(193, 230)
    Me.lblAmount11.Name = "lblAmount11"
    Me.lblAmount11.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount11.TabIndex = 22
    Me.lblAmount11.Text = "Period 11:"
    '
    'lblAmount10
    '
    Me.lblAmount10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount10.Location = New System.Drawing.Point(193, 204)
    Me.lblAmount10.Name = "lblAmount10"
    Me.lblAmount10.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount10.TabIndex = 21
    Me.lblAmount10.Text = "Period 10:"
    '
    'lblAmount9
    '
    Me.lblAmount9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount9.Location = New System.Drawing.Point(193, 178)
    Me.lblAmount9.Name = "lblAmount9"
    Me.lblAmount9.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount9.TabIndex = 20
    Me.lblAmount9.Text = "Period 9:"
    '
    'lblAmount8
    '
    Me.lblAmount8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount8.Location = New System.Drawing.Point(193, 152)
    Me.lblAmount8.Name = "lblAmount8"
    Me.lblAmount8.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount8.TabIndex = 19
    Me.lblAmount8.Text = "Period 8:"
    '
    'lblAmount7
    '
    Me.lblAmount7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount7.Location = New System.Drawing.Point(193, 126)
    Me.lblAmount7.Name = "lblAmount7"
    Me.lblAmount7.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount7.TabIndex = 18
    Me.lblAmount7.Text = "Period 7:"
    '
    'lblAmount6
    '
    Me.lblAmount6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount6.Location = New System.Drawing.Point(25, 256)
    Me.lblAmount6.Name = "lblAmount6"
    Me.lblAmount6.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount6.TabIndex = 17
    Me.lblAmount6.Text = "Period 6:"
    '
    'lblAmount5
    '
    Me.lblAmount5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount5.Location = New System.Drawing.Point(25, 230)
    Me.lblAmount5.Name = "lblAmount5"
    Me.lblAmount5.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount5.TabIndex = 16
    Me.lblAmount5.Text = "Period 5:"
    '
    'lblAmount4
    '
    Me.lblAmount4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount4.Location = New System.Drawing.Point(25, 204)
    Me.lblAmount4.Name = "lblAmount4"
    Me.lblAmount4.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount4.TabIndex = 15
    Me.lblAmount4.Text = "Period 4:"
    '
    'lblAmount3
    '
    Me.lblAmount3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount3.Location = New System.Drawing.Point(25, 178)
    Me.lblAmount3.Name = "lblAmount3"
    Me.lblAmount3.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount3.TabIndex = 14
    Me.lblAmount3.Text = "Period 3:"
    '
    'lblAmount2
    '
    Me.lblAmount2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount2.Location = New System.Drawing.Point(25, 152)
    Me.lblAmount2.Name = "lblAmount2"
    Me.lblAmount2.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount2.TabIndex = 13
    Me.lblAmount2.Text = "Period 2:"
    '
    'lblAmount1
    '
    Me.lblAmount1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblAmount1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblAmount1.Location = New System.Drawing.Point(25, 126)
    Me.lblAmount1.Name = "lblAmount1"
    Me.lblAmount1.Size = New System.Drawing.Size(65, 19)
    Me.lblAmount1.TabIndex = 12
    Me.lblAmount1.Text = "Period 1:"
    '
    'frmBudgetValues
    '
    Me.Appearance.Options.UseFont = True
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(372, 443)
    Me.Controls.Add(Me.pnlMain)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "frmBudgetValues"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "frmBudgetValues"
    CType(Me.txtAmount12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmount7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.radPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlMain.ResumeLayout(False)
    Me.pnlMain.PerformLayout()
    CType(Me.valIdator, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents radPeriod As DevExpress.XtraEditors.RadioGroup
  Friend WithEvents lblHeader As DevExpress.XtraEditors.LabelControl
  Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
  Friend WithEvents valIdator As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
  Friend WithEvents btnCancel As GARDENIA.AEButtonSpecial
  Friend WithEvents btnOk As GARDENIA.AEButtonSpecial
  Friend WithEvents txtNotes As System.Windows.Forms.TextBox
  Friend WithEvents lblNotes As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount12 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount11 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount10 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount9 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount8 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount7 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount6 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount5 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount4 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount3 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount2 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents lblAmount1 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents txtAmount12 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount11 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount1 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount10 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount2 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount9 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount3 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount4 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount8 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount5 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount6 As GARDENIA.AETextEditSpecial
  Friend WithEvents txtAmount7 As GARDENIA.AETextEditSpecial
End Class
