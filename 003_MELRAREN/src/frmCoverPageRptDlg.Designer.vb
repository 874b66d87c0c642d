<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoverPageRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtTitle As agxTextBox
    Friend WithEvents txtName As agxTextBox
    Friend WithEvents txtAddress1 As agxTextBox
    Friend WithEvents txtAddress2 As agxTextBox
    Friend WithEvents lblAddress2 As agxLabel
    Friend WithEvents txtCity As agxTextBox
    Friend WithEvents lblCity As agxLabel
    Friend WithEvents txtProvince As agxTextBox
    Friend WithEvents lblProvince As agxLabel
    Friend WithEvents txtPostalCode As agxTextBox
    Friend WithEvents lblPostalCode As agxLabel
    Friend WithEvents txtEmail As agxTextBox
    Friend WithEvents txtMessage As agxTextBox
    Friend WithEvents lblInfo As agxLabel
    Friend WithEvents txtPhone As agxTextBoxPhone
    Friend WithEvents txtFax As agxTextBoxPhone
    Friend WithEvents chkName As GARDENIA.AECheckEdit
    Friend WithEvents chkAddress As GARDENIA.AECheckEdit
    Friend WithEvents chkPhone As GARDENIA.AECheckEdit
    Friend WithEvents chkFax As GARDENIA.AECheckEdit
    Friend WithEvents chkEmail As GARDENIA.AECheckEdit
    Friend WithEvents chkDate As GARDENIA.AECheckEdit
    Friend WithEvents chkMessage As GARDENIA.AECheckEdit
    Friend WithEvents lblTitle As agxLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCoverPageRptDlg))
        Me.txtDate = New GARDENIA.AEDateEdit()
        Me.chkMessage = New GARDENIA.AECheckEdit()
        Me.chkDate = New GARDENIA.AECheckEdit()
        Me.chkEmail = New GARDENIA.AECheckEdit()
        Me.chkFax = New GARDENIA.AECheckEdit()
        Me.chkPhone = New GARDENIA.AECheckEdit()
        Me.chkName = New GARDENIA.AECheckEdit()
        Me.chkAddress = New GARDENIA.AECheckEdit()
        Me.txtFax = New agxTextBoxPhone()
        Me.txtPhone = New agxTextBoxPhone()
        Me.lblTitle = New agxLabel()
        Me.txtTitle = New agxTextBox()
        Me.lblPostalCode = New agxLabel()
        Me.lblProvince = New agxLabel()
        Me.lblCity = New agxLabel()
        Me.lblAddress2 = New agxLabel()
        Me.txtMessage = New agxTextBox()
        Me.txtEmail = New agxTextBox()
        Me.txtPostalCode = New agxTextBox()
        Me.txtProvince = New agxTextBox()
        Me.txtCity = New agxTextBox()
        Me.txtAddress2 = New agxTextBox()
        Me.txtAddress1 = New agxTextBox()
        Me.txtName = New agxTextBox()
        Me.lblInfo = New agxLabel()
        CType(Me.txtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.AEHelpMessage = Nothing
        Me.txtDate.AEValue = New Date(0)
        Me.txtDate.EditValue = Nothing
        Me.txtDate.Location = New System.Drawing.Point(140, 331)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDate.Size = New System.Drawing.Size(104, 20)
        Me.txtDate.TabIndex = 22
        '
        'chkMessage
        '
        Me.chkMessage.AEValue = True
        Me.chkMessage.EditValue = True
        Me.chkMessage.EnterMoveNextControl = True
        Me.chkMessage.Location = New System.Drawing.Point(16, 358)
        Me.chkMessage.Name = "chkMessage"
        Me.chkMessage.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkMessage.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkMessage.Properties.Appearance.Options.UseFont = True
        Me.chkMessage.Properties.Appearance.Options.UseForeColor = True
        Me.chkMessage.Properties.Appearance.Options.UseTextOptions = True
        Me.chkMessage.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkMessage.Properties.AutoWidth = True
        Me.chkMessage.Properties.Caption = "!!Message:"
        Me.chkMessage.Properties.FullFocusRect = True
        Me.chkMessage.Size = New System.Drawing.Size(76, 19)
        Me.chkMessage.TabIndex = 23
        '
        'chkDate
        '
        Me.chkDate.AEValue = True
        Me.chkDate.EditValue = True
        Me.chkDate.EnterMoveNextControl = True
        Me.chkDate.Location = New System.Drawing.Point(16, 331)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkDate.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkDate.Properties.Appearance.Options.UseFont = True
        Me.chkDate.Properties.Appearance.Options.UseForeColor = True
        Me.chkDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDate.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkDate.Properties.AutoWidth = True
        Me.chkDate.Properties.Caption = "!!Date:"
        Me.chkDate.Properties.FullFocusRect = True
        Me.chkDate.Size = New System.Drawing.Size(57, 19)
        Me.chkDate.TabIndex = 21
        '
        'chkEmail
        '
        Me.chkEmail.AEValue = True
        Me.chkEmail.EditValue = True
        Me.chkEmail.EnterMoveNextControl = True
        Me.chkEmail.Location = New System.Drawing.Point(16, 306)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkEmail.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkEmail.Properties.Appearance.Options.UseFont = True
        Me.chkEmail.Properties.Appearance.Options.UseForeColor = True
        Me.chkEmail.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEmail.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkEmail.Properties.AutoWidth = True
        Me.chkEmail.Properties.Caption = "!!Email:"
        Me.chkEmail.Properties.FullFocusRect = True
        Me.chkEmail.Size = New System.Drawing.Size(58, 19)
        Me.chkEmail.TabIndex = 19
        '
        'chkFax
        '
        Me.chkFax.AEValue = True
        Me.chkFax.EditValue = True
        Me.chkFax.EnterMoveNextControl = True
        Me.chkFax.Location = New System.Drawing.Point(16, 280)
        Me.chkFax.Name = "chkFax"
        Me.chkFax.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkFax.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkFax.Properties.Appearance.Options.UseFont = True
        Me.chkFax.Properties.Appearance.Options.UseForeColor = True
        Me.chkFax.Properties.Appearance.Options.UseTextOptions = True
        Me.chkFax.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkFax.Properties.AutoWidth = True
        Me.chkFax.Properties.Caption = "!!Fax:"
        Me.chkFax.Properties.FullFocusRect = True
        Me.chkFax.Size = New System.Drawing.Size(52, 19)
        Me.chkFax.TabIndex = 17
        '
        'chkPhone
        '
        Me.chkPhone.AEValue = True
        Me.chkPhone.EditValue = True
        Me.chkPhone.EnterMoveNextControl = True
        Me.chkPhone.Location = New System.Drawing.Point(16, 254)
        Me.chkPhone.Name = "chkPhone"
        Me.chkPhone.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkPhone.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPhone.Properties.Appearance.Options.UseFont = True
        Me.chkPhone.Properties.Appearance.Options.UseForeColor = True
        Me.chkPhone.Properties.Appearance.Options.UseTextOptions = True
        Me.chkPhone.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkPhone.Properties.AutoWidth = True
        Me.chkPhone.Properties.Caption = "!!Phone:"
        Me.chkPhone.Properties.FullFocusRect = True
        Me.chkPhone.Size = New System.Drawing.Size(64, 19)
        Me.chkPhone.TabIndex = 15
        '
        'chkName
        '
        Me.chkName.AEValue = True
        Me.chkName.EditValue = True
        Me.chkName.EnterMoveNextControl = True
        Me.chkName.Location = New System.Drawing.Point(16, 98)
        Me.chkName.Name = "chkName"
        Me.chkName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkName.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkName.Properties.Appearance.Options.UseFont = True
        Me.chkName.Properties.Appearance.Options.UseForeColor = True
        Me.chkName.Properties.Appearance.Options.UseTextOptions = True
        Me.chkName.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkName.Properties.AutoWidth = True
        Me.chkName.Properties.Caption = "!!Name:"
        Me.chkName.Properties.FullFocusRect = True
        Me.chkName.Size = New System.Drawing.Size(61, 19)
        Me.chkName.TabIndex = 3
        '
        'chkAddress
        '
        Me.chkAddress.AEValue = True
        Me.chkAddress.EditValue = True
        Me.chkAddress.EnterMoveNextControl = True
        Me.chkAddress.Location = New System.Drawing.Point(16, 124)
        Me.chkAddress.Name = "chkAddress"
        Me.chkAddress.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkAddress.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkAddress.Properties.Appearance.Options.UseFont = True
        Me.chkAddress.Properties.Appearance.Options.UseForeColor = True
        Me.chkAddress.Properties.Appearance.Options.UseTextOptions = True
        Me.chkAddress.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkAddress.Properties.AutoWidth = True
        Me.chkAddress.Properties.Caption = "!!Address 1:"
        Me.chkAddress.Properties.FullFocusRect = True
        Me.chkAddress.Size = New System.Drawing.Size(82, 19)
        Me.chkAddress.TabIndex = 5
        '
        'txtFax
        '
        Me.txtFax.agxValue = ""
        Me.txtFax.AutoSize = False
        Me.txtFax.EditMask = "(999) 999-9999"
        Me.txtFax.EmptyAsNull = True
        Me.txtFax.ErrorInfo.BeepOnError = True
        Me.txtFax.ErrorInfo.ShowErrorMessage = False
        Me.txtFax.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtFax.Location = New System.Drawing.Point(140, 280)
        Me.txtFax.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtFax.MaskInfo.SaveLiterals = False
        Me.txtFax.MaskInfo.SkipOptional = False
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(104, 20)
        Me.txtFax.TabIndex = 18
        Me.txtFax.Tag = Nothing
        Me.txtFax.Value = ""
        '
        'txtPhone
        '
        Me.txtPhone.agxValue = ""
        Me.txtPhone.AutoSize = False
        Me.txtPhone.EditMask = "(999) 999-9999"
        Me.txtPhone.EmptyAsNull = True
        Me.txtPhone.ErrorInfo.BeepOnError = True
        Me.txtPhone.ErrorInfo.ShowErrorMessage = False
        Me.txtPhone.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtPhone.Location = New System.Drawing.Point(140, 254)
        Me.txtPhone.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtPhone.MaskInfo.SaveLiterals = False
        Me.txtPhone.MaskInfo.SkipOptional = False
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(104, 20)
        Me.txtPhone.TabIndex = 16
        Me.txtPhone.Tag = Nothing
        '
        'lblTitle
        '
        Me.lblTitle.agxAutoSize = True
        Me.lblTitle.agxText = "!!Title:"
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblTitle.Location = New System.Drawing.Point(33, 75)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(39, 13)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "!!Title:"
        '
        'txtTitle
        '
        Me.txtTitle.agxMaxLength = 32767
        Me.txtTitle.AutoSize = False
        Me.txtTitle.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtTitle.Location = New System.Drawing.Point(140, 72)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(256, 20)
        Me.txtTitle.TabIndex = 2
        Me.txtTitle.Tag = Nothing
        Me.txtTitle.TextDetached = True
        '
        'lblPostalCode
        '
        Me.lblPostalCode.agxAutoSize = True
        Me.lblPostalCode.agxText = "!!Postal code:"
        Me.lblPostalCode.AutoSize = True
        Me.lblPostalCode.BackColor = System.Drawing.Color.Transparent
        Me.lblPostalCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPostalCode.Location = New System.Drawing.Point(34, 231)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(74, 13)
        Me.lblPostalCode.TabIndex = 13
        Me.lblPostalCode.Text = "!!Postal code:"
        '
        'lblProvince
        '
        Me.lblProvince.agxAutoSize = True
        Me.lblProvince.agxText = "!!Province:"
        Me.lblProvince.AutoSize = True
        Me.lblProvince.BackColor = System.Drawing.Color.Transparent
        Me.lblProvince.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblProvince.Location = New System.Drawing.Point(34, 205)
        Me.lblProvince.Name = "lblProvince"
        Me.lblProvince.Size = New System.Drawing.Size(60, 13)
        Me.lblProvince.TabIndex = 11
        Me.lblProvince.Text = "!!Province:"
        '
        'lblCity
        '
        Me.lblCity.agxAutoSize = True
        Me.lblCity.agxText = "!!City:"
        Me.lblCity.AutoSize = True
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCity.Location = New System.Drawing.Point(34, 179)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(38, 13)
        Me.lblCity.TabIndex = 9
        Me.lblCity.Text = "!!City:"
        '
        'lblAddress2
        '
        Me.lblAddress2.agxAutoSize = True
        Me.lblAddress2.agxText = "!!Address 2:"
        Me.lblAddress2.AutoSize = True
        Me.lblAddress2.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAddress2.Location = New System.Drawing.Point(34, 153)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(67, 13)
        Me.lblAddress2.TabIndex = 7
        Me.lblAddress2.Text = "!!Address 2:"
        '
        'txtMessage
        '
        Me.txtMessage.agxMaxLength = 32767
        Me.txtMessage.AutoSize = False
        Me.txtMessage.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtMessage.Location = New System.Drawing.Point(140, 358)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(256, 20)
        Me.txtMessage.TabIndex = 24
        Me.txtMessage.Tag = Nothing
        Me.txtMessage.TextDetached = True
        '
        'txtEmail
        '
        Me.txtEmail.agxMaxLength = 32767
        Me.txtEmail.AutoSize = False
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtEmail.Location = New System.Drawing.Point(140, 306)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(256, 20)
        Me.txtEmail.TabIndex = 20
        Me.txtEmail.Tag = Nothing
        Me.txtEmail.TextDetached = True
        '
        'txtPostalCode
        '
        Me.txtPostalCode.agxMaxLength = 32767
        Me.txtPostalCode.AutoSize = False
        Me.txtPostalCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtPostalCode.Location = New System.Drawing.Point(140, 228)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(96, 20)
        Me.txtPostalCode.TabIndex = 14
        Me.txtPostalCode.Tag = Nothing
        Me.txtPostalCode.TextDetached = True
        '
        'txtProvince
        '
        Me.txtProvince.agxMaxLength = 32767
        Me.txtProvince.AutoSize = False
        Me.txtProvince.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtProvince.Location = New System.Drawing.Point(140, 202)
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.Size = New System.Drawing.Size(27, 20)
        Me.txtProvince.TabIndex = 12
        Me.txtProvince.Tag = Nothing
        Me.txtProvince.TextDetached = True
        '
        'txtCity
        '
        Me.txtCity.agxMaxLength = 32767
        Me.txtCity.AutoSize = False
        Me.txtCity.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCity.Location = New System.Drawing.Point(140, 176)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(152, 20)
        Me.txtCity.TabIndex = 10
        Me.txtCity.Tag = Nothing
        Me.txtCity.TextDetached = True
        '
        'txtAddress2
        '
        Me.txtAddress2.agxMaxLength = 32767
        Me.txtAddress2.AutoSize = False
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAddress2.Location = New System.Drawing.Point(140, 150)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(256, 20)
        Me.txtAddress2.TabIndex = 8
        Me.txtAddress2.Tag = Nothing
        Me.txtAddress2.TextDetached = True
        '
        'txtAddress1
        '
        Me.txtAddress1.agxMaxLength = 32767
        Me.txtAddress1.AutoSize = False
        Me.txtAddress1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAddress1.Location = New System.Drawing.Point(140, 124)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(256, 20)
        Me.txtAddress1.TabIndex = 6
        Me.txtAddress1.Tag = Nothing
        Me.txtAddress1.TextDetached = True
        '
        'txtName
        '
        Me.txtName.agxMaxLength = 32767
        Me.txtName.AutoSize = False
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtName.Location = New System.Drawing.Point(140, 98)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(256, 20)
        Me.txtName.TabIndex = 4
        Me.txtName.Tag = Nothing
        Me.txtName.TextDetached = True
        '
        'lblInfo
        '
        Me.lblInfo.agxText = "Uncheck information that you don't want appearing on the cover page."
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblInfo.Location = New System.Drawing.Point(8, 8)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(435, 57)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Uncheck information that you don't want appearing on the cover page."
        '
        'frmCoverPageRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(450, 405)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.chkMessage)
        Me.Controls.Add(Me.chkDate)
        Me.Controls.Add(Me.chkEmail)
        Me.Controls.Add(Me.chkFax)
        Me.Controls.Add(Me.chkPhone)
        Me.Controls.Add(Me.chkName)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.chkAddress)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCoverPageRptDlg"
        Me.Text = "Cover Page Setup"
        CType(Me.txtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDate As GARDENIA.AEDateEdit
End Class
