<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryDetailEdit
    Inherits frmBase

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
        Me.btnDiscard = New GARDENIA.AEButton()
        Me.grdAccounts = New GARDENIA.AEGrid()
        Me.grdAccountsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tipController = New DevExpress.Utils.ToolTipController(Me.components)
        Me.lblAccountLabel = New System.Windows.Forms.Label()
        Me.btnEditGrades = New GARDENIA.AEButton()
        Me.bizAccount = New AEPickerLabelAccount()
        Me.btnApply = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.flwButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblFiscalYearLabel = New agxLabel()
        Me.cboFiscalYear = New AEDropDownFiscal()
        CType(Me.grdAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAccountsView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwButtons.SuspendLayout()
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDiscard
        '
        Me.btnDiscard.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDiscard.Appearance.Options.UseForeColor = True
        Me.btnDiscard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDiscard.Location = New System.Drawing.Point(178, 3)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(144, 23)
        Me.btnDiscard.TabIndex = 1
        Me.btnDiscard.Text = "!!&Discard Changes"
        '
        'grdAccounts
        '
        Me.grdAccounts.Location = New System.Drawing.Point(12, 74)
        Me.grdAccounts.MainView = Me.grdAccountsView
        Me.grdAccounts.Name = "grdAccounts"
        Me.grdAccounts.Size = New System.Drawing.Size(960, 451)
        Me.grdAccounts.TabIndex = 2
        Me.grdAccounts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdAccountsView})
        '
        'grdAccountsView
        '
        Me.grdAccountsView.GridControl = Me.grdAccounts
        Me.grdAccountsView.Name = "grdAccountsView"
        '
        'tipController
        '
        '
        'lblAccountLabel
        '
        Me.lblAccountLabel.Location = New System.Drawing.Point(9, 12)
        Me.lblAccountLabel.Name = "lblAccountLabel"
        Me.lblAccountLabel.Size = New System.Drawing.Size(324, 20)
        Me.lblAccountLabel.TabIndex = 27
        Me.lblAccountLabel.Text = "!!Account:"
        Me.lblAccountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEditGrades
        '
        Me.btnEditGrades.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEditGrades.Appearance.Options.UseForeColor = True
        Me.btnEditGrades.Location = New System.Drawing.Point(12, 547)
        Me.btnEditGrades.Name = "btnEditGrades"
        Me.btnEditGrades.Size = New System.Drawing.Size(187, 23)
        Me.btnEditGrades.TabIndex = 3
        Me.btnEditGrades.TabStop = False
        Me.btnEditGrades.Text = "!!&Edit AgriStability Grades"
        '
        'bizAccount
        '
        Me.bizAccount.AEValue = ""
        Me.bizAccount.Location = New System.Drawing.Point(12, 35)
        Me.bizAccount.Name = "bizAccount"
        Me.bizAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizAccount.Size = New System.Drawing.Size(321, 20)
        Me.bizAccount.TabIndex = 0
        '
        'btnApply
        '
        Me.btnApply.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnApply.Appearance.Options.UseForeColor = True
        Me.btnApply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnApply.Location = New System.Drawing.Point(28, 3)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(144, 23)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "!!&Apply Changes"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(328, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "!!&Close"
        '
        'flwButtons
        '
        Me.flwButtons.Controls.Add(Me.btnClose)
        Me.flwButtons.Controls.Add(Me.btnDiscard)
        Me.flwButtons.Controls.Add(Me.btnApply)
        Me.flwButtons.Location = New System.Drawing.Point(569, 544)
        Me.flwButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.flwButtons.Name = "flwButtons"
        Me.flwButtons.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.flwButtons.Size = New System.Drawing.Size(406, 30)
        Me.flwButtons.TabIndex = 4
        '
        'lblFiscalYearLabel
        '
        Me.lblFiscalYearLabel.agxText = "!!Fiscal year:"
        Me.lblFiscalYearLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFiscalYearLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFiscalYearLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFiscalYearLabel.Location = New System.Drawing.Point(339, 12)
        Me.lblFiscalYearLabel.Name = "lblFiscalYearLabel"
        Me.lblFiscalYearLabel.Size = New System.Drawing.Size(162, 20)
        Me.lblFiscalYearLabel.TabIndex = 145
        Me.lblFiscalYearLabel.Text = "!!Fiscal year:"
        Me.lblFiscalYearLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFiscalYear
        '
        Me.cboFiscalYear.Location = New System.Drawing.Point(342, 35)
        Me.cboFiscalYear.Name = "cboFiscalYear"
        Me.cboFiscalYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFiscalYear.Size = New System.Drawing.Size(112, 20)
        Me.cboFiscalYear.TabIndex = 1
        '
        'frmInventoryDetailEdit
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 579)
        Me.Controls.Add(Me.lblFiscalYearLabel)
        Me.Controls.Add(Me.cboFiscalYear)
        Me.Controls.Add(Me.flwButtons)
        Me.Controls.Add(Me.bizAccount)
        Me.Controls.Add(Me.btnEditGrades)
        Me.Controls.Add(Me.lblAccountLabel)
        Me.Controls.Add(Me.grdAccounts)
        Me.Name = "frmInventoryDetailEdit"
        Me.Text = "frmInventorySetup"
        CType(Me.grdAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAccountsView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwButtons.ResumeLayout(False)
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDiscard As GARDENIA.AEButton
    Friend WithEvents grdAccounts As GARDENIA.AEGrid
    Friend WithEvents grdAccountsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tipController As DevExpress.Utils.ToolTipController
    Friend WithEvents lblAccountLabel As Label
    Friend WithEvents btnEditGrades As GARDENIA.AEButton
    Friend WithEvents bizAccount As AEPickerLabelAccount
    Friend WithEvents btnApply As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents flwButtons As FlowLayoutPanel
    Friend WithEvents lblFiscalYearLabel As agxLabel
    Friend WithEvents cboFiscalYear As AEDropDownFiscal
End Class
