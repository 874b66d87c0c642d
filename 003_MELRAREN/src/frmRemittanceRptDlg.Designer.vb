<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmRemittanceRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grpType = New System.Windows.Forms.GroupBox()
        Me.cboTags = New GARDENIA.AEDropDownString()
        Me.optWCB = New System.Windows.Forms.RadioButton()
        Me.optQuebecDetails = New System.Windows.Forms.RadioButton()
        Me.optQuebecSummary = New System.Windows.Forms.RadioButton()
        Me.optDetail = New System.Windows.Forms.RadioButton()
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.optTag = New System.Windows.Forms.RadioButton()
        Me.lblPeriodEnding = New System.Windows.Forms.Label()
        Me.cboRemittancePeriod = New GARDENIA.AEDropDownString()
        Me.grpType.SuspendLayout()
        CType(Me.cboTags.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRemittancePeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.cboTags)
        Me.grpType.Controls.Add(Me.optWCB)
        Me.grpType.Controls.Add(Me.optQuebecDetails)
        Me.grpType.Controls.Add(Me.optQuebecSummary)
        Me.grpType.Controls.Add(Me.optDetail)
        Me.grpType.Controls.Add(Me.optSummary)
        Me.grpType.Controls.Add(Me.optTag)
        Me.grpType.Location = New System.Drawing.Point(8, 8)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(408, 176)
        Me.grpType.TabIndex = 0
        Me.grpType.TabStop = False
        Me.grpType.Text = "Type"
        '
        'cboTags
        '
        Me.cboTags.Location = New System.Drawing.Point(203, 140)
        Me.cboTags.Name = "cboTags"
        Me.cboTags.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTags.Size = New System.Drawing.Size(199, 20)
        Me.cboTags.TabIndex = 32
        '
        'optWCB
        '
        Me.optWCB.Location = New System.Drawing.Point(16, 117)
        Me.optWCB.Name = "optWCB"
        Me.optWCB.Size = New System.Drawing.Size(264, 21)
        Me.optWCB.TabIndex = 4
        Me.optWCB.Text = "!!WCB!!"
        '
        'optQuebecDetails
        '
        Me.optQuebecDetails.Location = New System.Drawing.Point(16, 94)
        Me.optQuebecDetails.Name = "optQuebecDetails"
        Me.optQuebecDetails.Size = New System.Drawing.Size(264, 21)
        Me.optQuebecDetails.TabIndex = 3
        Me.optQuebecDetails.Text = "Quebec (detail)"
        '
        'optQuebecSummary
        '
        Me.optQuebecSummary.Location = New System.Drawing.Point(16, 71)
        Me.optQuebecSummary.Name = "optQuebecSummary"
        Me.optQuebecSummary.Size = New System.Drawing.Size(264, 21)
        Me.optQuebecSummary.TabIndex = 2
        Me.optQuebecSummary.Text = "Quebec (summary)"
        '
        'optDetail
        '
        Me.optDetail.Location = New System.Drawing.Point(16, 48)
        Me.optDetail.Name = "optDetail"
        Me.optDetail.Size = New System.Drawing.Size(264, 21)
        Me.optDetail.TabIndex = 1
        Me.optDetail.Text = "CRA (detail)"
        '
        'optSummary
        '
        Me.optSummary.Location = New System.Drawing.Point(16, 25)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(264, 21)
        Me.optSummary.TabIndex = 0
        Me.optSummary.Text = "CRA (summary)"
        '
        'optTag
        '
        Me.optTag.Location = New System.Drawing.Point(16, 140)
        Me.optTag.Name = "optTag"
        Me.optTag.Size = New System.Drawing.Size(264, 21)
        Me.optTag.TabIndex = 5
        Me.optTag.Text = "Use deduction tag"
        '
        'lblPeriodEnding
        '
        Me.lblPeriodEnding.Location = New System.Drawing.Point(7, 201)
        Me.lblPeriodEnding.Name = "lblPeriodEnding"
        Me.lblPeriodEnding.Size = New System.Drawing.Size(120, 15)
        Me.lblPeriodEnding.TabIndex = 15
        Me.lblPeriodEnding.Text = "Period ending:"
        '
        'cboRemittancePeriod
        '
        Me.cboRemittancePeriod.Location = New System.Drawing.Point(123, 198)
        Me.cboRemittancePeriod.Name = "cboRemittancePeriod"
        Me.cboRemittancePeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRemittancePeriod.Size = New System.Drawing.Size(293, 20)
        Me.cboRemittancePeriod.TabIndex = 31
        '
        'frmRemittanceRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 256)
        Me.Controls.Add(Me.cboRemittancePeriod)
        Me.Controls.Add(Me.lblPeriodEnding)
        Me.Controls.Add(Me.grpType)
        Me.Name = "frmRemittanceRptDlg"
        Me.Text = "Remittance Report Setup"
        Me.grpType.ResumeLayout(False)
        CType(Me.cboTags.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRemittancePeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboRemittancePeriod As GARDENIA.AEDropDownString
    Friend WithEvents cboTags As GARDENIA.AEDropDownString
    Friend WithEvents optQuebecDetails As System.Windows.Forms.RadioButton
    Friend WithEvents optWCB As System.Windows.Forms.RadioButton
    Friend WithEvents optQuebecSummary As System.Windows.Forms.RadioButton
    Friend WithEvents lblPeriodEnding As System.Windows.Forms.Label
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton
    Friend WithEvents optDetail As System.Windows.Forms.RadioButton
    Friend WithEvents optTag As System.Windows.Forms.RadioButton
End Class
