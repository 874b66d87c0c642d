<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXGeneralJournal

	Inherits frmBase

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents btnDone As GARDENIA.AEButton
	Friend WithEvents btnEdit As GARDENIA.AEButtonWithIcon
	Friend WithEvents btnEditNotes As GARDENIA.AEButtonWithIcon

	Friend WithEvents txtAuditNumber As System.Windows.Forms.TextBox
	Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip


	Friend WithEvents cflxGrid As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lblTransNo As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents lblDebitTotal As System.Windows.Forms.Label
	Friend WithEvents lblCreditTotal As System.Windows.Forms.Label
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXGeneralJournal))
		Me.cflxGrid = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.lblCreditTotal = New System.Windows.Forms.Label
		Me.lblDebitTotal = New System.Windows.Forms.Label
		Me.btnDone = New GARDENIA.AEButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblTransNo = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtAuditNumber = New System.Windows.Forms.TextBox
		Me.btnEdit = New GARDENIA.AEButtonWithIcon
		Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
		Me.btnEditNotes = New GARDENIA.AEButtonWithIcon
		Me.txtTransactionDate = New GARDENIA.AEDateEdit
		Me.cboDescription = New GARDENIA.AEMemorized
		Me.cboReference = New GARDENIA.AEMemorizedIncrement
		CType(Me.cflxGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cflxGrid
		'
		Me.cflxGrid.ColumnInfo = "50,1,0,0,0,90,Columns:"
		Me.cflxGrid.Location = New System.Drawing.Point(10, 73)
		Me.cflxGrid.Name = "cflxGrid"
		Me.cflxGrid.Rows.DefaultSize = 19
		Me.cflxGrid.Size = New System.Drawing.Size(762, 267)
		Me.cflxGrid.StyleInfo = resources.GetString("cflxGrid.StyleInfo")
		Me.cflxGrid.TabIndex = 4
		'
		'lblCreditTotal
		'
		Me.lblCreditTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblCreditTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lblCreditTotal.Location = New System.Drawing.Point(616, 341)
		Me.lblCreditTotal.Name = "lblCreditTotal"
		Me.lblCreditTotal.Size = New System.Drawing.Size(96, 20)
		Me.lblCreditTotal.TabIndex = 87
		Me.lblCreditTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDebitTotal
		'
		Me.lblDebitTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblDebitTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lblDebitTotal.Location = New System.Drawing.Point(511, 341)
		Me.lblDebitTotal.Name = "lblDebitTotal"
		Me.lblDebitTotal.Size = New System.Drawing.Size(100, 20)
		Me.lblDebitTotal.TabIndex = 86
		Me.lblDebitTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'btnDone
		'
		Me.btnDone.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnDone.Appearance.Options.UseForeColor = True
		Me.btnDone.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnDone.Location = New System.Drawing.Point(697, 381)
		Me.btnDone.Name = "btnDone"
		Me.btnDone.Size = New System.Drawing.Size(75, 23)
		Me.btnDone.TabIndex = 5
		Me.btnDone.Text = "&Close"
		'
		'Label2
		'
		Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label2.Location = New System.Drawing.Point(274, 25)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(232, 21)
		Me.Label2.TabIndex = 91
		Me.Label2.Text = "Description:"
		'
		'lblTransNo
		'
		Me.lblTransNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lblTransNo.Location = New System.Drawing.Point(10, 25)
		Me.lblTransNo.Name = "lblTransNo"
		Me.lblTransNo.Size = New System.Drawing.Size(80, 21)
		Me.lblTransNo.TabIndex = 89
		Me.lblTransNo.Text = "Number:"
		'
		'Label1
		'
		Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label1.Location = New System.Drawing.Point(166, 25)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(100, 21)
		Me.Label1.TabIndex = 90
		Me.Label1.Text = "Date:"
		'
		'txtAuditNumber
		'
		Me.txtAuditNumber.BackColor = System.Drawing.Color.WhiteSmoke
		Me.txtAuditNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtAuditNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAuditNumber.Location = New System.Drawing.Point(714, 6)
		Me.txtAuditNumber.Name = "txtAuditNumber"
		Me.txtAuditNumber.ReadOnly = True
		Me.txtAuditNumber.Size = New System.Drawing.Size(56, 16)
		Me.txtAuditNumber.TabIndex = 5008
		Me.txtAuditNumber.TabStop = False
		Me.txtAuditNumber.Text = "#34"
		Me.txtAuditNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'btnEdit
		'
		Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnEdit.Appearance.Options.UseForeColor = True
		Me.btnEdit.Image = My.Resources.Resources.imgEditReverseTransactions
		Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnEdit.Location = New System.Drawing.Point(42, 377)
		Me.btnEdit.Name = "btnEdit"
		Me.btnEdit.Size = New System.Drawing.Size(28, 28)
		Me.btnEdit.TabIndex = 5013
		Me.btnEdit.TabStop = False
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
		Me.btnEditNotes.Location = New System.Drawing.Point(10, 377)
		Me.btnEditNotes.Name = "btnEditNotes"
		Me.btnEditNotes.Size = New System.Drawing.Size(28, 28)
		Me.btnEditNotes.TabIndex = 5015
		Me.btnEditNotes.TabStop = False
		'
		'txtTransactionDate
		'
		Me.txtTransactionDate.AEHelpMessage = Nothing
		Me.txtTransactionDate.AEValue = New Date(CType(0, Long))
		Me.txtTransactionDate.EditValue = Nothing
		Me.txtTransactionDate.Location = New System.Drawing.Point(167, 43)
		Me.txtTransactionDate.Name = "txtTransactionDate"
		Me.txtTransactionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtTransactionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtTransactionDate.Size = New System.Drawing.Size(100, 20)
		Me.txtTransactionDate.TabIndex = 2
		'
		'cboDescription
		'
		Me.cboDescription.AEValue = Nothing
		Me.cboDescription.Location = New System.Drawing.Point(277, 43)
		Me.cboDescription.Name = "cboDescription"
		Me.cboDescription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cboDescription.Size = New System.Drawing.Size(348, 20)
		Me.cboDescription.TabIndex = 3
		'
		'cboReference
		'
		Me.cboReference.AEValue = Nothing
		Me.cboReference.Location = New System.Drawing.Point(12, 43)
		Me.cboReference.Name = "cboReference"
		Me.cboReference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cboReference.Size = New System.Drawing.Size(146, 20)
		Me.cboReference.TabIndex = 1
		'
		'frmGXGeneralJournal
		'
		Me.AERememberDialogSize = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(780, 412)
		Me.Controls.Add(Me.cboReference)
		Me.Controls.Add(Me.cboDescription)
		Me.Controls.Add(Me.txtTransactionDate)
		Me.Controls.Add(Me.btnEdit)
		Me.Controls.Add(Me.txtAuditNumber)
		Me.Controls.Add(Me.cflxGrid)
		Me.Controls.Add(Me.lblCreditTotal)
		Me.Controls.Add(Me.lblDebitTotal)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lblTransNo)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.btnDone)
		Me.Controls.Add(Me.btnEditNotes)
		Me.KeyPreview = True
		Me.Name = "frmGXGeneralJournal"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "General Journal"
		CType(Me.cflxGrid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTransactionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTransactionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents cboDescription As GARDENIA.AEMemorized
    Friend WithEvents cboReference As GARDENIA.AEMemorizedIncrement

End Class
