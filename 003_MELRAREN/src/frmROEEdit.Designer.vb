<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmROEEdit
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.btnClose = New GARDENIA.AEButton()
		Me.btnPrint = New GARDENIA.AEButton()
		Me.lnkBlock15BLabel = New MELRAREN.agxLinkLabel()
		Me.lnkBlock15ALabel = New MELRAREN.agxLinkLabel()
		Me.flxPayPeriods = New MELRAREN.agxFlexGrid()
		Me.cboBlock6 = New GARDENIA.AEDropDownString()
		Me.txtBlock15B = New MELRAREN.agxTextBox()
		Me.txtBlock15A = New MELRAREN.agxTextBox()
		Me.txtBlock13 = New MELRAREN.agxTextBox()
		Me.txtBlock9 = New MELRAREN.agxTextBoxMultiLine()
		Me.txtBlock8 = New MELRAREN.agxTextBox()
		Me.txtBlock7 = New MELRAREN.agxTextBox()
		Me.txtBlock5 = New MELRAREN.agxTextBox()
		Me.txtBlock4 = New MELRAREN.agxTextBoxMultiLine()
		Me.txtBlock3 = New MELRAREN.agxTextBox()
		Me.lblBlock15CLabel = New MELRAREN.agxLabel()
		Me.lblBlock13Label = New MELRAREN.agxLabel()
		Me.lblBlock12Label = New MELRAREN.agxLabel()
		Me.lblBlock11Label = New MELRAREN.agxLabel()
		Me.lblBlock10Label = New MELRAREN.agxLabel()
		Me.lblBlock9Label = New MELRAREN.agxLabel()
		Me.lblBlock8Label = New MELRAREN.agxLabel()
		Me.lblBlock7Label = New MELRAREN.agxLabel()
		Me.lblBlock6Label = New MELRAREN.agxLabel()
		Me.lblBlock5Label = New MELRAREN.agxLabel()
		Me.lblBlock4Label = New MELRAREN.agxLabel()
		Me.lblBlock3Label = New MELRAREN.agxLabel()
		Me.lnkROEWeb = New MELRAREN.agxLinkLabel()
		Me.txtBlock10 = New GARDENIA.AEDateEdit()
		Me.txtBlock11 = New GARDENIA.AEDateEdit()
		Me.txtBlock12 = New GARDENIA.AEDateEdit()
		CType(Me.flxPayPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboBlock6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock15B, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock15A, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock10.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock11.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock12.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBlock12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnClose
		'
		Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnClose.Appearance.Options.UseForeColor = True
		Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnClose.Location = New System.Drawing.Point(816, 466)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(75, 22)
		Me.btnClose.TabIndex = 102
		Me.btnClose.Text = "&Close"
		'
		'btnPrint
		'
		Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnPrint.Appearance.Options.UseForeColor = True
		Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnPrint.Location = New System.Drawing.Point(8, 466)
		Me.btnPrint.Name = "btnPrint"
		Me.btnPrint.Size = New System.Drawing.Size(75, 22)
		Me.btnPrint.TabIndex = 100
		Me.btnPrint.Text = "&Print..."
		'
		'lnkBlock15BLabel
		'
		Me.lnkBlock15BLabel.agxForeColor = System.Drawing.SystemColors.ControlText
		Me.lnkBlock15BLabel.agxText = "Block 15B, Total insurable earnings:"
		Me.lnkBlock15BLabel.BackColor = System.Drawing.Color.Transparent
		Me.lnkBlock15BLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lnkBlock15BLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lnkBlock15BLabel.Location = New System.Drawing.Point(8, 392)
		Me.lnkBlock15BLabel.Name = "lnkBlock15BLabel"
		Me.lnkBlock15BLabel.Size = New System.Drawing.Size(280, 16)
		Me.lnkBlock15BLabel.TabIndex = 104
		Me.lnkBlock15BLabel.TabStop = True
		Me.lnkBlock15BLabel.Text = "Block 15B, Total insurable earnings:"
		'
		'lnkBlock15ALabel
		'
		Me.lnkBlock15ALabel.agxForeColor = System.Drawing.SystemColors.ControlText
		Me.lnkBlock15ALabel.agxText = "Block 15A, Total insurable hours:"
		Me.lnkBlock15ALabel.BackColor = System.Drawing.Color.Transparent
		Me.lnkBlock15ALabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lnkBlock15ALabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lnkBlock15ALabel.Location = New System.Drawing.Point(8, 368)
		Me.lnkBlock15ALabel.Name = "lnkBlock15ALabel"
		Me.lnkBlock15ALabel.Size = New System.Drawing.Size(280, 16)
		Me.lnkBlock15ALabel.TabIndex = 103
		Me.lnkBlock15ALabel.TabStop = True
		Me.lnkBlock15ALabel.Text = "Block 15A, Total insurable hours:"
		'
		'flxPayPeriods
		'
		Me.flxPayPeriods.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
		Me.flxPayPeriods.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
		Me.flxPayPeriods.ColumnInfo = "10,1,0,0,0,95,Columns:"
		Me.flxPayPeriods.Location = New System.Drawing.Point(528, 40)
		Me.flxPayPeriods.Name = "flxPayPeriods"
		Me.flxPayPeriods.Rows.DefaultSize = 19
		Me.flxPayPeriods.Size = New System.Drawing.Size(360, 404)
		Me.flxPayPeriods.TabIndex = 13
		'
		'cboBlock6
		'
		Me.cboBlock6.Location = New System.Drawing.Point(296, 132)
		Me.cboBlock6.Name = "cboBlock6"
		Me.cboBlock6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cboBlock6.Size = New System.Drawing.Size(176, 20)
		Me.cboBlock6.TabIndex = 3
		'
		'txtBlock15B
		'
		Me.txtBlock15B.agxMaxLength = 32767
		Me.txtBlock15B.AutoSize = False
		Me.txtBlock15B.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock15B.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock15B.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock15B.Location = New System.Drawing.Point(296, 392)
		Me.txtBlock15B.Name = "txtBlock15B"
		Me.txtBlock15B.ReadOnly = True
		Me.txtBlock15B.Size = New System.Drawing.Size(120, 20)
		Me.txtBlock15B.TabIndex = 12
		Me.txtBlock15B.Tag = Nothing
		Me.txtBlock15B.TextDetached = True
		'
		'txtBlock15A
		'
		Me.txtBlock15A.agxMaxLength = 32767
		Me.txtBlock15A.AutoSize = False
		Me.txtBlock15A.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock15A.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock15A.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock15A.Location = New System.Drawing.Point(296, 368)
		Me.txtBlock15A.Name = "txtBlock15A"
		Me.txtBlock15A.ReadOnly = True
		Me.txtBlock15A.Size = New System.Drawing.Size(120, 20)
		Me.txtBlock15A.TabIndex = 11
		Me.txtBlock15A.Tag = Nothing
		Me.txtBlock15A.TextDetached = True
		'
		'txtBlock13
		'
		Me.txtBlock13.agxMaxLength = 32767
		Me.txtBlock13.AutoSize = False
		Me.txtBlock13.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock13.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock13.Location = New System.Drawing.Point(296, 344)
		Me.txtBlock13.Name = "txtBlock13"
		Me.txtBlock13.ReadOnly = True
		Me.txtBlock13.Size = New System.Drawing.Size(200, 20)
		Me.txtBlock13.TabIndex = 10
		Me.txtBlock13.Tag = Nothing
		Me.txtBlock13.TextDetached = True
		'
		'txtBlock9
		'
		Me.txtBlock9.agxMaxLength = 32767
		Me.txtBlock9.agxReadOnly = True
		Me.txtBlock9.AutoSize = False
		Me.txtBlock9.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock9.ErrorInfo.BeepOnError = True
		Me.txtBlock9.ErrorInfo.ShowErrorMessage = False
		Me.txtBlock9.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock9.Location = New System.Drawing.Point(296, 204)
		Me.txtBlock9.Multiline = True
		Me.txtBlock9.Name = "txtBlock9"
		Me.txtBlock9.ReadOnly = True
		Me.txtBlock9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtBlock9.Size = New System.Drawing.Size(200, 64)
		Me.txtBlock9.TabIndex = 6
		Me.txtBlock9.Tag = Nothing
		Me.txtBlock9.TextDetached = True
		'
		'txtBlock8
		'
		Me.txtBlock8.agxMaxLength = 32767
		Me.txtBlock8.AutoSize = False
		Me.txtBlock8.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock8.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock8.Location = New System.Drawing.Point(296, 180)
		Me.txtBlock8.Name = "txtBlock8"
		Me.txtBlock8.ReadOnly = True
		Me.txtBlock8.Size = New System.Drawing.Size(104, 20)
		Me.txtBlock8.TabIndex = 5
		Me.txtBlock8.Tag = Nothing
		Me.txtBlock8.TextDetached = True
		'
		'txtBlock7
		'
		Me.txtBlock7.agxMaxLength = 32767
		Me.txtBlock7.AutoSize = False
		Me.txtBlock7.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock7.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock7.Location = New System.Drawing.Point(296, 156)
		Me.txtBlock7.Name = "txtBlock7"
		Me.txtBlock7.ReadOnly = True
		Me.txtBlock7.Size = New System.Drawing.Size(104, 20)
		Me.txtBlock7.TabIndex = 4
		Me.txtBlock7.Tag = Nothing
		Me.txtBlock7.TextDetached = True
		'
		'txtBlock5
		'
		Me.txtBlock5.agxMaxLength = 32767
		Me.txtBlock5.AutoSize = False
		Me.txtBlock5.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock5.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock5.Location = New System.Drawing.Point(296, 108)
		Me.txtBlock5.Name = "txtBlock5"
		Me.txtBlock5.ReadOnly = True
		Me.txtBlock5.Size = New System.Drawing.Size(176, 20)
		Me.txtBlock5.TabIndex = 2
		Me.txtBlock5.Tag = Nothing
		Me.txtBlock5.TextDetached = True
		'
		'txtBlock4
		'
		Me.txtBlock4.agxMaxLength = 32767
		Me.txtBlock4.agxReadOnly = True
		Me.txtBlock4.AutoSize = False
		Me.txtBlock4.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock4.ErrorInfo.BeepOnError = True
		Me.txtBlock4.ErrorInfo.ShowErrorMessage = False
		Me.txtBlock4.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock4.Location = New System.Drawing.Point(296, 40)
		Me.txtBlock4.Multiline = True
		Me.txtBlock4.Name = "txtBlock4"
		Me.txtBlock4.ReadOnly = True
		Me.txtBlock4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtBlock4.Size = New System.Drawing.Size(200, 64)
		Me.txtBlock4.TabIndex = 1
		Me.txtBlock4.Tag = Nothing
		Me.txtBlock4.TextDetached = True
		'
		'txtBlock3
		'
		Me.txtBlock3.agxMaxLength = 32767
		Me.txtBlock3.AutoSize = False
		Me.txtBlock3.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtBlock3.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtBlock3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtBlock3.Location = New System.Drawing.Point(296, 16)
		Me.txtBlock3.Name = "txtBlock3"
		Me.txtBlock3.ReadOnly = True
		Me.txtBlock3.Size = New System.Drawing.Size(56, 20)
		Me.txtBlock3.TabIndex = 0
		Me.txtBlock3.Tag = Nothing
		Me.txtBlock3.TextDetached = True
		'
		'lblBlock15CLabel
		'
		Me.lblBlock15CLabel.agxText = "Block 15C, Insurable earnings by pay period"
		Me.lblBlock15CLabel.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock15CLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock15CLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock15CLabel.Location = New System.Drawing.Point(528, 16)
		Me.lblBlock15CLabel.Name = "lblBlock15CLabel"
		Me.lblBlock15CLabel.Size = New System.Drawing.Size(360, 16)
		Me.lblBlock15CLabel.TabIndex = 16
		Me.lblBlock15CLabel.Text = "Block 15C, Insurable earnings by pay period"
		'
		'lblBlock13Label
		'
		Me.lblBlock13Label.agxText = "Block 13, Occupation:"
		Me.lblBlock13Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock13Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock13Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock13Label.Location = New System.Drawing.Point(8, 344)
		Me.lblBlock13Label.Name = "lblBlock13Label"
		Me.lblBlock13Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock13Label.TabIndex = 12
		Me.lblBlock13Label.Text = "Block 13, Occupation:"
		'
		'lblBlock12Label
		'
		Me.lblBlock12Label.agxText = "Block 12, Final pay period ending date:"
		Me.lblBlock12Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock12Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock12Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock12Label.Location = New System.Drawing.Point(8, 320)
		Me.lblBlock12Label.Name = "lblBlock12Label"
		Me.lblBlock12Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock12Label.TabIndex = 11
		Me.lblBlock12Label.Text = "Block 12, Final pay period ending date:"
		'
		'lblBlock11Label
		'
		Me.lblBlock11Label.agxText = "Block 11, Last day for which paid:"
		Me.lblBlock11Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock11Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock11Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock11Label.Location = New System.Drawing.Point(8, 296)
		Me.lblBlock11Label.Name = "lblBlock11Label"
		Me.lblBlock11Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock11Label.TabIndex = 10
		Me.lblBlock11Label.Text = "Block 11, Last day for which paid:"
		'
		'lblBlock10Label
		'
		Me.lblBlock10Label.agxText = "Block 10, First day worked:"
		Me.lblBlock10Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock10Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock10Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock10Label.Location = New System.Drawing.Point(8, 272)
		Me.lblBlock10Label.Name = "lblBlock10Label"
		Me.lblBlock10Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock10Label.TabIndex = 9
		Me.lblBlock10Label.Text = "Block 10, First day worked:"
		'
		'lblBlock9Label
		'
		Me.lblBlock9Label.agxText = "Block 9, Employee’s name and address:"
		Me.lblBlock9Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock9Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock9Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock9Label.Location = New System.Drawing.Point(8, 204)
		Me.lblBlock9Label.Name = "lblBlock9Label"
		Me.lblBlock9Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock9Label.TabIndex = 8
		Me.lblBlock9Label.Text = "Block 9, Employee’s name and address:"
		'
		'lblBlock8Label
		'
		Me.lblBlock8Label.agxText = "Block 8, Employee’s Social Insurance Number:"
		Me.lblBlock8Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock8Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock8Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock8Label.Location = New System.Drawing.Point(8, 180)
		Me.lblBlock8Label.Name = "lblBlock8Label"
		Me.lblBlock8Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock8Label.TabIndex = 7
		Me.lblBlock8Label.Text = "Block 8, Employee’s Social Insurance Number:"
		'
		'lblBlock7Label
		'
		Me.lblBlock7Label.agxText = "Block 7, Employer’s postal code:"
		Me.lblBlock7Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock7Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock7Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock7Label.Location = New System.Drawing.Point(8, 156)
		Me.lblBlock7Label.Name = "lblBlock7Label"
		Me.lblBlock7Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock7Label.TabIndex = 6
		Me.lblBlock7Label.Text = "Block 7, Employer’s postal code:"
		'
		'lblBlock6Label
		'
		Me.lblBlock6Label.agxText = "Block 6, Pay period type:"
		Me.lblBlock6Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock6Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock6Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock6Label.Location = New System.Drawing.Point(8, 132)
		Me.lblBlock6Label.Name = "lblBlock6Label"
		Me.lblBlock6Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock6Label.TabIndex = 5
		Me.lblBlock6Label.Text = "Block 6, Pay period type:"
		'
		'lblBlock5Label
		'
		Me.lblBlock5Label.agxText = "Block 5, CRA Business Number:"
		Me.lblBlock5Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock5Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock5Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock5Label.Location = New System.Drawing.Point(8, 108)
		Me.lblBlock5Label.Name = "lblBlock5Label"
		Me.lblBlock5Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock5Label.TabIndex = 4
		Me.lblBlock5Label.Text = "Block 5, CRA Business Number:"
		'
		'lblBlock4Label
		'
		Me.lblBlock4Label.agxText = "Block 4, Employer’s name and address:"
		Me.lblBlock4Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock4Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock4Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock4Label.Location = New System.Drawing.Point(8, 40)
		Me.lblBlock4Label.Name = "lblBlock4Label"
		Me.lblBlock4Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock4Label.TabIndex = 3
		Me.lblBlock4Label.Text = "Block 4, Employer’s name and address:"
		'
		'lblBlock3Label
		'
		Me.lblBlock3Label.agxText = "Block 3, Employer’s payroll reference number:"
		Me.lblBlock3Label.BackColor = System.Drawing.Color.Transparent
		Me.lblBlock3Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblBlock3Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlock3Label.Location = New System.Drawing.Point(8, 16)
		Me.lblBlock3Label.Name = "lblBlock3Label"
		Me.lblBlock3Label.Size = New System.Drawing.Size(280, 16)
		Me.lblBlock3Label.TabIndex = 2
		Me.lblBlock3Label.Text = "Block 3, Employer’s payroll reference number:"
		'
		'lnkROEWeb
		'
		Me.lnkROEWeb.agxAutoSize = True
		Me.lnkROEWeb.agxForeColor = System.Drawing.SystemColors.ControlText
		Me.lnkROEWeb.agxText = "Link to ROE Website"
		Me.lnkROEWeb.AutoSize = True
		Me.lnkROEWeb.BackColor = System.Drawing.Color.Transparent
		Me.lnkROEWeb.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lnkROEWeb.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lnkROEWeb.Location = New System.Drawing.Point(102, 471)
		Me.lnkROEWeb.Name = "lnkROEWeb"
		Me.lnkROEWeb.Size = New System.Drawing.Size(104, 13)
		Me.lnkROEWeb.TabIndex = 105
		Me.lnkROEWeb.TabStop = True
		Me.lnkROEWeb.Text = "Link to ROE Website"
		'
		'txtBlock10
		'
		Me.txtBlock10.AEHelpMessage = Nothing
		Me.txtBlock10.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
		Me.txtBlock10.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
		Me.txtBlock10.Location = New System.Drawing.Point(296, 272)
		Me.txtBlock10.Name = "txtBlock10"
		Me.txtBlock10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtBlock10.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtBlock10.Size = New System.Drawing.Size(100, 20)
		Me.txtBlock10.TabIndex = 7
		'
		'txtBlock11
		'
		Me.txtBlock11.AEHelpMessage = Nothing
		Me.txtBlock11.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
		Me.txtBlock11.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
		Me.txtBlock11.Location = New System.Drawing.Point(296, 296)
		Me.txtBlock11.Name = "txtBlock11"
		Me.txtBlock11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtBlock11.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtBlock11.Size = New System.Drawing.Size(100, 20)
		Me.txtBlock11.TabIndex = 8
		'
		'txtBlock12
		'
		Me.txtBlock12.AEHelpMessage = Nothing
		Me.txtBlock12.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
		Me.txtBlock12.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
		Me.txtBlock12.Location = New System.Drawing.Point(296, 320)
		Me.txtBlock12.Name = "txtBlock12"
		Me.txtBlock12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtBlock12.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtBlock12.Size = New System.Drawing.Size(100, 20)
		Me.txtBlock12.TabIndex = 9
		'
		'frmROEEdit
		'
		Me.AEDialog = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(899, 493)
		Me.Controls.Add(Me.txtBlock12)
		Me.Controls.Add(Me.txtBlock11)
		Me.Controls.Add(Me.txtBlock10)
		Me.Controls.Add(Me.lnkROEWeb)
		Me.Controls.Add(Me.lnkBlock15BLabel)
		Me.Controls.Add(Me.lnkBlock15ALabel)
		Me.Controls.Add(Me.flxPayPeriods)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnPrint)
		Me.Controls.Add(Me.cboBlock6)
		Me.Controls.Add(Me.txtBlock15B)
		Me.Controls.Add(Me.txtBlock15A)
		Me.Controls.Add(Me.txtBlock13)
		Me.Controls.Add(Me.txtBlock9)
		Me.Controls.Add(Me.txtBlock8)
		Me.Controls.Add(Me.txtBlock7)
		Me.Controls.Add(Me.txtBlock5)
		Me.Controls.Add(Me.txtBlock4)
		Me.Controls.Add(Me.txtBlock3)
		Me.Controls.Add(Me.lblBlock15CLabel)
		Me.Controls.Add(Me.lblBlock13Label)
		Me.Controls.Add(Me.lblBlock12Label)
		Me.Controls.Add(Me.lblBlock11Label)
		Me.Controls.Add(Me.lblBlock10Label)
		Me.Controls.Add(Me.lblBlock9Label)
		Me.Controls.Add(Me.lblBlock8Label)
		Me.Controls.Add(Me.lblBlock7Label)
		Me.Controls.Add(Me.lblBlock6Label)
		Me.Controls.Add(Me.lblBlock5Label)
		Me.Controls.Add(Me.lblBlock4Label)
		Me.Controls.Add(Me.lblBlock3Label)
		Me.Name = "frmROEEdit"
		Me.Text = "frmROEEdit"
		CType(Me.flxPayPeriods, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboBlock6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock15B, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock15A, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock10.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock11.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock12.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBlock12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents lblBlock3Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock4Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock5Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock6Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock7Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock8Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock9Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock10Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock11Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock12Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock13Label As MELRAREN.agxLabel
    Friend WithEvents lblBlock15CLabel As MELRAREN.agxLabel
    Friend WithEvents txtBlock3 As MELRAREN.agxTextBox
    Friend WithEvents txtBlock4 As MELRAREN.agxTextBoxMultiLine
    Friend WithEvents txtBlock5 As MELRAREN.agxTextBox
    Friend WithEvents txtBlock7 As MELRAREN.agxTextBox
    Friend WithEvents txtBlock8 As MELRAREN.agxTextBox
    Friend WithEvents txtBlock9 As MELRAREN.agxTextBoxMultiLine
    Friend WithEvents txtBlock13 As MELRAREN.agxTextBox
    Friend WithEvents txtBlock15A As MELRAREN.agxTextBox
    Friend WithEvents txtBlock15B As MELRAREN.agxTextBox
    Friend WithEvents cboBlock6 As GARDENIA.AEDropDownString
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnPrint As GARDENIA.AEButton
    Friend WithEvents flxPayPeriods As MELRAREN.agxFlexGrid
    Friend WithEvents lnkBlock15ALabel As MELRAREN.agxLinkLabel
    Friend WithEvents lnkBlock15BLabel As MELRAREN.agxLinkLabel
    Friend WithEvents lnkROEWeb As MELRAREN.agxLinkLabel
    Friend WithEvents txtBlock10 As GARDENIA.AEDateEdit
    Friend WithEvents txtBlock11 As GARDENIA.AEDateEdit
    Friend WithEvents txtBlock12 As GARDENIA.AEDateEdit
#End Region
End Class
