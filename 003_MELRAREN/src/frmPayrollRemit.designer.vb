<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPayrollRemit
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ctxtHSFRate As agxTextBoxNumeric
    Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents optWCB As System.Windows.Forms.RadioButton
    Friend WithEvents lblRemContactLabel As System.Windows.Forms.Label
    Friend WithEvents optCRA As System.Windows.Forms.RadioButton
    Friend WithEvents optQuebec As System.Windows.Forms.RadioButton
    Friend WithEvents lblHSFRate As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayrollRemit))
        Me.optQuebec = New System.Windows.Forms.RadioButton()
        Me.optCRA = New System.Windows.Forms.RadioButton()
        Me.optWCB = New System.Windows.Forms.RadioButton()
        Me.ctxtHSFRate = New agxTextBoxNumeric()
        Me.lblHSFRate = New System.Windows.Forms.Label()
        Me.bizContact = New AEPickerLabelContact()
        Me.lblRemContactLabel = New System.Windows.Forms.Label()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.btnInternalNotes = New GARDENIA.AEButtonWithIcon()
        Me.btnPrint = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnRecord = New GARDENIA.AEButton()
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tbpRemittanceInformation = New DevExpress.XtraTab.XtraTabPage()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.flwOptions = New System.Windows.Forms.FlowLayoutPanel()
        Me.cboRemitPeriod = New GARDENIA.AEDropDownString()
        Me.lblYearMonth = New System.Windows.Forms.Label()
        Me.lblInstructionsHeader = New DevExpress.XtraEditors.LabelControl()
        Me.lblHeaderNew = New DevExpress.XtraEditors.LabelControl()
        Me.tbpReportPreview = New DevExpress.XtraTab.XtraTabPage()
        Me.flxReport = New agxFlexGridRemit()
        Me.txtAuditNumber = New System.Windows.Forms.TextBox()
        CType(Me.ctxtHSFRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpRemittanceInformation.SuspendLayout()
        Me.flwOptions.SuspendLayout()
        CType(Me.cboRemitPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpReportPreview.SuspendLayout()
        CType(Me.flxReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optQuebec
        '
        Me.optQuebec.ForeColor = System.Drawing.Color.Black
        Me.optQuebec.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optQuebec.Location = New System.Drawing.Point(3, 59)
        Me.optQuebec.Name = "optQuebec"
        Me.optQuebec.Size = New System.Drawing.Size(211, 22)
        Me.optQuebec.TabIndex = 2
        Me.optQuebec.Text = "Quebec (source deductions)"
        '
        'optCRA
        '
        Me.optCRA.ForeColor = System.Drawing.Color.Black
        Me.optCRA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCRA.Location = New System.Drawing.Point(3, 3)
        Me.optCRA.Name = "optCRA"
        Me.optCRA.Size = New System.Drawing.Size(211, 22)
        Me.optCRA.TabIndex = 0
        Me.optCRA.Text = "CRA (source deductions)"
        '
        'optWCB
        '
        Me.optWCB.ForeColor = System.Drawing.Color.Black
        Me.optWCB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optWCB.Location = New System.Drawing.Point(3, 31)
        Me.optWCB.Name = "optWCB"
        Me.optWCB.Size = New System.Drawing.Size(211, 22)
        Me.optWCB.TabIndex = 1
        Me.optWCB.Text = "WCB"
        '
        'ctxtHSFRate
        '
        Me.ctxtHSFRate.agxText = "ctxtHSFRate"
        Me.ctxtHSFRate.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtHSFRate.AutoSize = False
        Me.ctxtHSFRate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtHSFRate.Location = New System.Drawing.Point(301, 152)
        Me.ctxtHSFRate.Name = "ctxtHSFRate"
        Me.ctxtHSFRate.Size = New System.Drawing.Size(100, 20)
        Me.ctxtHSFRate.TabIndex = 3
        Me.ctxtHSFRate.Tag = Nothing
        Me.ctxtHSFRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtHSFRate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtHSFRate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'lblHSFRate
        '
        Me.lblHSFRate.BackColor = System.Drawing.Color.Transparent
        Me.lblHSFRate.ForeColor = System.Drawing.Color.Black
        Me.lblHSFRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHSFRate.Location = New System.Drawing.Point(298, 127)
        Me.lblHSFRate.Name = "lblHSFRate"
        Me.lblHSFRate.Size = New System.Drawing.Size(224, 22)
        Me.lblHSFRate.TabIndex = 9
        Me.lblHSFRate.Text = "Health Services Fund rate(%):"
        Me.lblHSFRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bizContact
        '
        Me.bizContact.AEValue = ""
        Me.bizContact.Location = New System.Drawing.Point(301, 335)
        Me.bizContact.Name = "bizContact"
        Me.bizContact.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizContact.Size = New System.Drawing.Size(418, 20)
        Me.bizContact.TabIndex = 4
        '
        'lblRemContactLabel
        '
        Me.lblRemContactLabel.ForeColor = System.Drawing.Color.Black
        Me.lblRemContactLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRemContactLabel.Location = New System.Drawing.Point(301, 309)
        Me.lblRemContactLabel.Name = "lblRemContactLabel"
        Me.lblRemContactLabel.Size = New System.Drawing.Size(415, 23)
        Me.lblRemContactLabel.TabIndex = 83
        Me.lblRemContactLabel.Text = "Charge to:"
        Me.lblRemContactLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'btnInternalNotes
        '
        Me.btnInternalNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnInternalNotes.Appearance.Options.UseForeColor = True
        Me.btnInternalNotes.Image = CType(resources.GetObject("btnInternalNotes.Image"), System.Drawing.Image)
        Me.btnInternalNotes.Location = New System.Drawing.Point(10, 425)
        Me.btnInternalNotes.Name = "btnInternalNotes"
        Me.btnInternalNotes.Size = New System.Drawing.Size(28, 28)
        Me.btnInternalNotes.TabIndex = 2
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Appearance.Options.UseForeColor = True
        Me.btnPrint.Location = New System.Drawing.Point(44, 430)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(76, 23)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "&Print"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(684, 430)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(76, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'btnRecord
        '
        Me.btnRecord.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecord.Appearance.Options.UseForeColor = True
        Me.btnRecord.Location = New System.Drawing.Point(602, 430)
        Me.btnRecord.Name = "btnRecord"
        Me.btnRecord.Size = New System.Drawing.Size(76, 23)
        Me.btnRecord.TabIndex = 4
        Me.btnRecord.Text = "Record"
        '
        'tabMain
        '
        Me.tabMain.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tabMain.Appearance.Options.UseBackColor = True
        Me.tabMain.Location = New System.Drawing.Point(10, 12)
        Me.tabMain.LookAndFeel.SkinName = "Office 2013 Light Gray"
        Me.tabMain.LookAndFeel.UseDefaultLookAndFeel = False
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tbpRemittanceInformation
        Me.tabMain.Size = New System.Drawing.Size(750, 401)
        Me.tabMain.TabIndex = 0
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbpRemittanceInformation, Me.tbpReportPreview})
        '
        'tbpRemittanceInformation
        '
        Me.tbpRemittanceInformation.Appearance.PageClient.BackColor = System.Drawing.Color.DimGray
        Me.tbpRemittanceInformation.Appearance.PageClient.Options.UseBackColor = True
        Me.tbpRemittanceInformation.Controls.Add(Me.bizContact)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblMessage)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblRemContactLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.flwOptions)
        Me.tbpRemittanceInformation.Controls.Add(Me.cboRemitPeriod)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblHSFRate)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblYearMonth)
        Me.tbpRemittanceInformation.Controls.Add(Me.ctxtHSFRate)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblInstructionsHeader)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblHeaderNew)
        Me.tbpRemittanceInformation.Name = "tbpRemittanceInformation"
        Me.tbpRemittanceInformation.Size = New System.Drawing.Size(748, 376)
        Me.tbpRemittanceInformation.Text = "Remittance Information"
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblMessage.ForeColor = System.Drawing.Color.Black
        Me.lblMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMessage.Location = New System.Drawing.Point(301, 244)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(418, 56)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'flwOptions
        '
        Me.flwOptions.AutoScroll = True
        Me.flwOptions.BackColor = System.Drawing.Color.Transparent
        Me.flwOptions.Controls.Add(Me.optCRA)
        Me.flwOptions.Controls.Add(Me.optWCB)
        Me.flwOptions.Controls.Add(Me.optQuebec)
        Me.flwOptions.Location = New System.Drawing.Point(17, 49)
        Me.flwOptions.Name = "flwOptions"
        Me.flwOptions.Size = New System.Drawing.Size(254, 306)
        Me.flwOptions.TabIndex = 0
        '
        'cboRemitPeriod
        '
        Me.cboRemitPeriod.Location = New System.Drawing.Point(301, 100)
        Me.cboRemitPeriod.Name = "cboRemitPeriod"
        Me.cboRemitPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboRemitPeriod.Size = New System.Drawing.Size(231, 20)
        Me.cboRemitPeriod.TabIndex = 1
        '
        'lblYearMonth
        '
        Me.lblYearMonth.BackColor = System.Drawing.Color.Transparent
        Me.lblYearMonth.ForeColor = System.Drawing.Color.Black
        Me.lblYearMonth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYearMonth.Location = New System.Drawing.Point(298, 75)
        Me.lblYearMonth.Name = "lblYearMonth"
        Me.lblYearMonth.Size = New System.Drawing.Size(224, 22)
        Me.lblYearMonth.TabIndex = 5028
        Me.lblYearMonth.Text = "Monthly remittance for:"
        Me.lblYearMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInstructionsHeader
        '
        Me.lblInstructionsHeader.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructionsHeader.Appearance.TextOptions.VAlignment = CType(1, DevExpress.Utils.VertAlignment)
        Me.lblInstructionsHeader.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.lblInstructionsHeader.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lblInstructionsHeader.Location = New System.Drawing.Point(301, 20)
        Me.lblInstructionsHeader.Name = "lblInstructionsHeader"
        Me.lblInstructionsHeader.Size = New System.Drawing.Size(418, 35)
        Me.lblInstructionsHeader.TabIndex = 5025
        Me.lblInstructionsHeader.Text = "This is the long instructions for the remittance type."
        '
        'lblHeaderNew
        '
        Me.lblHeaderNew.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderNew.Appearance.TextOptions.VAlignment = CType(1, DevExpress.Utils.VertAlignment)
        Me.lblHeaderNew.Location = New System.Drawing.Point(17, 20)
        Me.lblHeaderNew.Name = "lblHeaderNew"
        Me.lblHeaderNew.Size = New System.Drawing.Size(95, 15)
        Me.lblHeaderNew.TabIndex = 5024
        Me.lblHeaderNew.Text = "Remittance Type"
        '
        'tbpReportPreview
        '
        Me.tbpReportPreview.Appearance.PageClient.BackColor = System.Drawing.Color.Silver
        Me.tbpReportPreview.Appearance.PageClient.Options.UseBackColor = True
        Me.tbpReportPreview.Controls.Add(Me.flxReport)
        Me.tbpReportPreview.Name = "tbpReportPreview"
        Me.tbpReportPreview.Size = New System.Drawing.Size(748, 376)
        Me.tbpReportPreview.Text = "Report Preview"
        '
        'flxReport
        '
        Me.flxReport.ColumnInfo = "10,1,0,0,0,100,Columns:0{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:0" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flxReport.Location = New System.Drawing.Point(14, 16)
        Me.flxReport.Name = "flxReport"
        Me.flxReport.Rows.DefaultSize = 20
        Me.flxReport.Size = New System.Drawing.Size(721, 344)
        Me.flxReport.StyleInfo = resources.GetString("flxReport.StyleInfo")
        Me.flxReport.TabIndex = 5014
        '
        'txtAuditNumber
        '
        Me.txtAuditNumber.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAuditNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAuditNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuditNumber.ForeColor = System.Drawing.Color.DimGray
        Me.txtAuditNumber.Location = New System.Drawing.Point(703, 1)
        Me.txtAuditNumber.Name = "txtAuditNumber"
        Me.txtAuditNumber.ReadOnly = True
        Me.txtAuditNumber.Size = New System.Drawing.Size(56, 16)
        Me.txtAuditNumber.TabIndex = 5014
        Me.txtAuditNumber.TabStop = False
        Me.txtAuditNumber.Text = "#34"
        Me.txtAuditNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmPayrollRemit
        '
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(769, 462)
        Me.Controls.Add(Me.txtAuditNumber)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRecord)
        Me.Controls.Add(Me.btnInternalNotes)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmPayrollRemit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Process Payroll Remittance"
        CType(Me.ctxtHSFRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tbpRemittanceInformation.ResumeLayout(False)
        Me.tbpRemittanceInformation.PerformLayout()
        Me.flwOptions.ResumeLayout(False)
        CType(Me.cboRemitPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpReportPreview.ResumeLayout(False)
        CType(Me.flxReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bizContact As AEPickerLabelContact
    Friend WithEvents btnInternalNotes As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnPrint As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnRecord As GARDENIA.AEButton
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbpRemittanceInformation As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblHeaderNew As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMessage As Label
    Friend WithEvents tbpReportPreview As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flxReport As agxFlexGridRemit
    Friend WithEvents txtAuditNumber As TextBox
    Friend WithEvents lblInstructionsHeader As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboRemitPeriod As GARDENIA.AEDropDownString
    Friend WithEvents lblYearMonth As System.Windows.Forms.Label
    Friend WithEvents flwOptions As System.Windows.Forms.FlowLayoutPanel
End Class
