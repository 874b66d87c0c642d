<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionsProcessTax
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransactionsProcessTax))
        Me.txtCutoffDate = New GARDENIA.AEDateEdit()
        Me.lblLastRemitDate = New GARDENIA.AEDataLabel()
        Me.lblLastRemitNumber = New GARDENIA.AEDataLabel()
        Me.lblCutoffDate = New System.Windows.Forms.Label()
        Me.lblLastRemitDateLabel = New System.Windows.Forms.Label()
        Me.lblLastRemitNumLabel = New System.Windows.Forms.Label()
        Me.txtAuditNumber = New System.Windows.Forms.TextBox()
        Me.btnRecord = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.bizContact = New MELRAREN.AEPickerLabelContact()
        Me.lblMessage = New GARDENIA.AEDataLabel()
        Me.lblChargeToLabel = New System.Windows.Forms.Label()
        Me.btnInternalNotes = New GARDENIA.AEButtonWithIcon()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.flxReport = New MELRAREN.agxFlexGridRemit()
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tbpRemittanceInformation = New DevExpress.XtraTab.XtraTabPage()
        Me.lblHeaderLast = New DevExpress.XtraEditors.LabelControl()
        Me.lblHeaderNew = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetTotal = New GARDENIA.AEDataLabel()
        Me.lblCollectedTotal = New GARDENIA.AEDataLabel()
        Me.lblNetLabel = New System.Windows.Forms.Label()
        Me.lblCollectedLabel = New System.Windows.Forms.Label()
        Me.lblPaidTotal = New GARDENIA.AEDataLabel()
        Me.lblSalesTotal = New GARDENIA.AEDataLabel()
        Me.lblPaidLabel = New System.Windows.Forms.Label()
        Me.lblSalesLabel = New System.Windows.Forms.Label()
        Me.tbpReportPreview = New DevExpress.XtraTab.XtraTabPage()
        Me.btnPrintReport = New GARDENIA.AEButton()
        CType(Me.txtCutoffDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutoffDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpRemittanceInformation.SuspendLayout()
        Me.tbpReportPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCutoffDate
        '
        Me.txtCutoffDate.AEHelpMessage = Nothing
        Me.txtCutoffDate.AEValue = New Date(CType(0, Long))
        Me.txtCutoffDate.EditValue = Nothing
        Me.txtCutoffDate.Location = New System.Drawing.Point(272, 55)
        Me.txtCutoffDate.Name = "txtCutoffDate"
        Me.txtCutoffDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCutoffDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCutoffDate.Size = New System.Drawing.Size(116, 20)
        Me.txtCutoffDate.TabIndex = 0
        '
        'lblLastRemitDate
        '
        Me.lblLastRemitDate.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblLastRemitDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLastRemitDate.Location = New System.Drawing.Point(617, 81)
        Me.lblLastRemitDate.Name = "lblLastRemitDate"
        Me.lblLastRemitDate.Size = New System.Drawing.Size(116, 20)
        Me.lblLastRemitDate.TabIndex = 4
        '
        'lblLastRemitNumber
        '
        Me.lblLastRemitNumber.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblLastRemitNumber.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblLastRemitNumber.Location = New System.Drawing.Point(617, 55)
        Me.lblLastRemitNumber.Name = "lblLastRemitNumber"
        Me.lblLastRemitNumber.Size = New System.Drawing.Size(116, 20)
        Me.lblLastRemitNumber.TabIndex = 3
        '
        'lblCutoffDate
        '
        Me.lblCutoffDate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblCutoffDate.ForeColor = System.Drawing.Color.Black
        Me.lblCutoffDate.Location = New System.Drawing.Point(14, 53)
        Me.lblCutoffDate.Name = "lblCutoffDate"
        Me.lblCutoffDate.Size = New System.Drawing.Size(252, 20)
        Me.lblCutoffDate.TabIndex = 2
        Me.lblCutoffDate.Text = "Include amounts before:"
        Me.lblCutoffDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastRemitDateLabel
        '
        Me.lblLastRemitDateLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblLastRemitDateLabel.ForeColor = System.Drawing.Color.Black
        Me.lblLastRemitDateLabel.Location = New System.Drawing.Point(444, 79)
        Me.lblLastRemitDateLabel.Name = "lblLastRemitDateLabel"
        Me.lblLastRemitDateLabel.Size = New System.Drawing.Size(167, 20)
        Me.lblLastRemitDateLabel.TabIndex = 1
        Me.lblLastRemitDateLabel.Text = "Last remittance date:"
        Me.lblLastRemitDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastRemitNumLabel
        '
        Me.lblLastRemitNumLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblLastRemitNumLabel.ForeColor = System.Drawing.Color.Black
        Me.lblLastRemitNumLabel.Location = New System.Drawing.Point(444, 53)
        Me.lblLastRemitNumLabel.Name = "lblLastRemitNumLabel"
        Me.lblLastRemitNumLabel.Size = New System.Drawing.Size(167, 20)
        Me.lblLastRemitNumLabel.TabIndex = 0
        Me.lblLastRemitNumLabel.Text = "Last remittance number:"
        Me.lblLastRemitNumLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.txtAuditNumber.TabIndex = 5009
        Me.txtAuditNumber.TabStop = False
        Me.txtAuditNumber.Text = "#34"
        Me.txtAuditNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnRecord
        '
        Me.btnRecord.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecord.Appearance.Options.UseForeColor = True
        Me.btnRecord.Location = New System.Drawing.Point(602, 430)
        Me.btnRecord.Name = "btnRecord"
        Me.btnRecord.Size = New System.Drawing.Size(76, 23)
        Me.btnRecord.TabIndex = 3
        Me.btnRecord.Text = "Record"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.Location = New System.Drawing.Point(684, 430)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'bizContact
        '
        Me.bizContact.AEValue = ""
        Me.bizContact.Location = New System.Drawing.Point(13, 295)
        Me.bizContact.Name = "bizContact"
        Me.bizContact.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizContact.Size = New System.Drawing.Size(375, 20)
        Me.bizContact.TabIndex = 1
        '
        'lblMessage
        '
        Me.lblMessage.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.MultilineLabel
        Me.lblMessage.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblMessage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMessage.Location = New System.Drawing.Point(13, 196)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(375, 60)
        Me.lblMessage.TabIndex = 0
        '
        'lblChargeToLabel
        '
        Me.lblChargeToLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblChargeToLabel.ForeColor = System.Drawing.Color.Black
        Me.lblChargeToLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChargeToLabel.Location = New System.Drawing.Point(12, 269)
        Me.lblChargeToLabel.Name = "lblChargeToLabel"
        Me.lblChargeToLabel.Size = New System.Drawing.Size(314, 18)
        Me.lblChargeToLabel.TabIndex = 0
        Me.lblChargeToLabel.Text = "Charge to:"
        Me.lblChargeToLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnInternalNotes
        '
        Me.btnInternalNotes.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnInternalNotes.Appearance.Options.UseForeColor = True
        Me.btnInternalNotes.Image = CType(resources.GetObject("btnInternalNotes.Image"), System.Drawing.Image)
        Me.btnInternalNotes.Location = New System.Drawing.Point(10, 428)
        Me.btnInternalNotes.Name = "btnInternalNotes"
        Me.btnInternalNotes.Size = New System.Drawing.Size(28, 28)
        Me.btnInternalNotes.TabIndex = 1
        Me.btnInternalNotes.TabStop = False
        '
        'stpTips
        '
        Me.stpTips.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'flxReport
        '
        Me.flxReport.ColumnInfo = "10,1,0,0,0,100,Columns:0{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:0;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flxReport.Location = New System.Drawing.Point(14, 16)
        Me.flxReport.Name = "flxReport"
        Me.flxReport.Rows.DefaultSize = 20
        Me.flxReport.Size = New System.Drawing.Size(721, 344)
        Me.flxReport.StyleInfo = resources.GetString("flxReport.StyleInfo")
        Me.flxReport.TabIndex = 5014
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
        Me.tbpRemittanceInformation.Controls.Add(Me.lblHeaderLast)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblLastRemitNumLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblHeaderNew)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblLastRemitDate)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblNetTotal)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblCollectedTotal)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblLastRemitDateLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblNetLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblLastRemitNumber)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblCutoffDate)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblCollectedLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblPaidTotal)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblSalesTotal)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblPaidLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblChargeToLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblSalesLabel)
        Me.tbpRemittanceInformation.Controls.Add(Me.lblMessage)
        Me.tbpRemittanceInformation.Controls.Add(Me.txtCutoffDate)
        Me.tbpRemittanceInformation.Controls.Add(Me.bizContact)
        Me.tbpRemittanceInformation.Name = "tbpRemittanceInformation"
        Me.tbpRemittanceInformation.Size = New System.Drawing.Size(748, 376)
        Me.tbpRemittanceInformation.Text = "Remittance Information"
        '
        'lblHeaderLast
        '
        Me.lblHeaderLast.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderLast.Location = New System.Drawing.Point(447, 20)
        Me.lblHeaderLast.Name = "lblHeaderLast"
        Me.lblHeaderLast.Size = New System.Drawing.Size(93, 15)
        Me.lblHeaderLast.TabIndex = 5028
        Me.lblHeaderLast.Text = "Last Remittance"
        '
        'lblHeaderNew
        '
        Me.lblHeaderNew.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderNew.Location = New System.Drawing.Point(17, 20)
        Me.lblHeaderNew.Name = "lblHeaderNew"
        Me.lblHeaderNew.Size = New System.Drawing.Size(93, 15)
        Me.lblHeaderNew.TabIndex = 5024
        Me.lblHeaderNew.Text = "New Remittance"
        '
        'lblNetTotal
        '
        Me.lblNetTotal.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.MonetaryAmounts
        Me.lblNetTotal.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblNetTotal.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblNetTotal.Location = New System.Drawing.Point(272, 156)
        Me.lblNetTotal.Name = "lblNetTotal"
        Me.lblNetTotal.Size = New System.Drawing.Size(116, 20)
        Me.lblNetTotal.TabIndex = 5023
        '
        'lblCollectedTotal
        '
        Me.lblCollectedTotal.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.MonetaryAmounts
        Me.lblCollectedTotal.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCollectedTotal.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblCollectedTotal.Location = New System.Drawing.Point(272, 106)
        Me.lblCollectedTotal.Name = "lblCollectedTotal"
        Me.lblCollectedTotal.Size = New System.Drawing.Size(116, 20)
        Me.lblCollectedTotal.TabIndex = 5022
        '
        'lblNetLabel
        '
        Me.lblNetLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblNetLabel.ForeColor = System.Drawing.Color.Black
        Me.lblNetLabel.Location = New System.Drawing.Point(14, 154)
        Me.lblNetLabel.Name = "lblNetLabel"
        Me.lblNetLabel.Size = New System.Drawing.Size(252, 20)
        Me.lblNetLabel.TabIndex = 5021
        Me.lblNetLabel.Text = "Balance:"
        Me.lblNetLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCollectedLabel
        '
        Me.lblCollectedLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblCollectedLabel.ForeColor = System.Drawing.Color.Black
        Me.lblCollectedLabel.Location = New System.Drawing.Point(14, 104)
        Me.lblCollectedLabel.Name = "lblCollectedLabel"
        Me.lblCollectedLabel.Size = New System.Drawing.Size(252, 20)
        Me.lblCollectedLabel.TabIndex = 5020
        Me.lblCollectedLabel.Text = "<TAX> collected:"
        Me.lblCollectedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPaidTotal
        '
        Me.lblPaidTotal.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.MonetaryAmounts
        Me.lblPaidTotal.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaidTotal.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblPaidTotal.Location = New System.Drawing.Point(272, 131)
        Me.lblPaidTotal.Name = "lblPaidTotal"
        Me.lblPaidTotal.Size = New System.Drawing.Size(116, 20)
        Me.lblPaidTotal.TabIndex = 5019
        '
        'lblSalesTotal
        '
        Me.lblSalesTotal.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.MonetaryAmounts
        Me.lblSalesTotal.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSalesTotal.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSalesTotal.Location = New System.Drawing.Point(272, 81)
        Me.lblSalesTotal.Name = "lblSalesTotal"
        Me.lblSalesTotal.Size = New System.Drawing.Size(116, 20)
        Me.lblSalesTotal.TabIndex = 5018
        '
        'lblPaidLabel
        '
        Me.lblPaidLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblPaidLabel.ForeColor = System.Drawing.Color.Black
        Me.lblPaidLabel.Location = New System.Drawing.Point(14, 129)
        Me.lblPaidLabel.Name = "lblPaidLabel"
        Me.lblPaidLabel.Size = New System.Drawing.Size(252, 20)
        Me.lblPaidLabel.TabIndex = 5017
        Me.lblPaidLabel.Text = "<TAX> paid:"
        Me.lblPaidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesLabel
        '
        Me.lblSalesLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblSalesLabel.ForeColor = System.Drawing.Color.Black
        Me.lblSalesLabel.Location = New System.Drawing.Point(14, 79)
        Me.lblSalesLabel.Name = "lblSalesLabel"
        Me.lblSalesLabel.Size = New System.Drawing.Size(252, 20)
        Me.lblSalesLabel.TabIndex = 5016
        Me.lblSalesLabel.Text = "Sales and other revenue:"
        Me.lblSalesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'btnPrintReport
        '
        Me.btnPrintReport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrintReport.Appearance.Options.UseForeColor = True
        Me.btnPrintReport.Location = New System.Drawing.Point(44, 433)
        Me.btnPrintReport.Name = "btnPrintReport"
        Me.btnPrintReport.Size = New System.Drawing.Size(76, 23)
        Me.btnPrintReport.TabIndex = 2
        Me.btnPrintReport.Text = "&Print"
        '
        'frmTransactionsProcessTax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(770, 463)
        Me.Controls.Add(Me.btnPrintReport)
        Me.Controls.Add(Me.txtAuditNumber)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnInternalNotes)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRecord)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.Name = "frmTransactionsProcessTax"
        Me.Text = "Process <TAX>"
        CType(Me.txtCutoffDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutoffDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tbpRemittanceInformation.ResumeLayout(False)
        Me.tbpRemittanceInformation.PerformLayout()
        Me.tbpReportPreview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLastRemitDate As GARDENIA.AEDataLabel
    Friend WithEvents lblLastRemitNumber As GARDENIA.AEDataLabel
    Friend WithEvents lblCutoffDate As System.Windows.Forms.Label
    Friend WithEvents lblLastRemitDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblLastRemitNumLabel As System.Windows.Forms.Label
    Friend WithEvents btnRecord As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblMessage As GARDENIA.AEDataLabel
    Friend WithEvents lblChargeToLabel As System.Windows.Forms.Label
    Friend WithEvents txtAuditNumber As System.Windows.Forms.TextBox
    Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents btnInternalNotes As GARDENIA.AEButtonWithIcon
    Friend WithEvents bizContact As MELRAREN.AEPickerLabelContact
    Friend WithEvents txtCutoffDate As GARDENIA.AEDateEdit
    Friend WithEvents flxReport As agxFlexGridRemit
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbpRemittanceInformation As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbpReportPreview As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblPaidTotal As GARDENIA.AEDataLabel
    Friend WithEvents lblSalesTotal As GARDENIA.AEDataLabel
    Friend WithEvents lblPaidLabel As System.Windows.Forms.Label
    Friend WithEvents lblSalesLabel As System.Windows.Forms.Label
    Friend WithEvents lblNetTotal As GARDENIA.AEDataLabel
    Friend WithEvents lblCollectedTotal As GARDENIA.AEDataLabel
    Friend WithEvents lblNetLabel As System.Windows.Forms.Label
    Friend WithEvents lblCollectedLabel As System.Windows.Forms.Label
    Friend WithEvents lblHeaderNew As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHeaderLast As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPrintReport As GARDENIA.AEButton
End Class
