<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryIncExpSetup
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
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.grdAccounts = New GARDENIA.AEGrid()
        Me.grdAccountsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblInstructions = New DevExpress.XtraEditors.LabelControl()
        CType(Me.grdAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAccountsView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(538, 507)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "!!&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(457, 507)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "!!&Ok"
        '
        'grdAccounts
        '
        Me.grdAccounts.Location = New System.Drawing.Point(13, 64)
        Me.grdAccounts.MainView = Me.grdAccountsView
        Me.grdAccounts.Name = "grdAccounts"
        Me.grdAccounts.Size = New System.Drawing.Size(600, 426)
        Me.grdAccounts.TabIndex = 0
        Me.grdAccounts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdAccountsView})
        '
        'grdAccountsView
        '
        Me.grdAccountsView.GridControl = Me.grdAccounts
        Me.grdAccountsView.Name = "grdAccountsView"
        '
        'lblInstructions
        '
        Me.lblInstructions.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblInstructions.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblInstructions.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblInstructions.Location = New System.Drawing.Point(13, 15)
        Me.lblInstructions.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(599, 17)
        Me.lblInstructions.TabIndex = 18
        Me.lblInstructions.Text = "Use this screen to quickly link income/expense accounts to inventory accounts." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'frmInventoryIncExpSetup
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 542)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.grdAccounts)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Name = "frmInventoryIncExpSetup"
        Me.Text = "frmInventorySetup"
        CType(Me.grdAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAccountsView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents grdAccounts As GARDENIA.AEGrid
    Friend WithEvents grdAccountsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblInstructions As DevExpress.XtraEditors.LabelControl
End Class
