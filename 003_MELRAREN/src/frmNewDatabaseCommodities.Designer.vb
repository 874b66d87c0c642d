<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNewDatabaseCommodities
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.btnAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblHeader = New agxSectionHeaderLabel()
        Me.cboCommodities = New DevExpress.XtraEditors.CheckedListBoxControl()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.cboCommodities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(270, 379)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "!!&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(199, 379)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(65, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "!!&OK"
        '
        'pnlMain
        '
        Me.pnlMain.Appearance.BackColor = System.Drawing.Color.White
        Me.pnlMain.Appearance.BorderColor = System.Drawing.Color.DimGray
        Me.pnlMain.Appearance.Options.UseBackColor = True
        Me.pnlMain.Appearance.Options.UseBorderColor = True
        Me.pnlMain.Appearance.Options.UseFont = True
        Me.pnlMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnlMain.Controls.Add(Me.btnAll)
        Me.pnlMain.Controls.Add(Me.lblHeader)
        Me.pnlMain.Controls.Add(Me.cboCommodities)
        Me.pnlMain.Controls.Add(Me.btnOk)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnlMain.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(347, 411)
        Me.pnlMain.TabIndex = 0
        '
        'btnAll
        '
        Me.btnAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Appearance.Options.UseForeColor = True
        Me.btnAll.Image = My.Resources.Resources.imgCheck
        Me.btnAll.Location = New System.Drawing.Point(14, 16)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(50, 21)
        Me.btnAll.TabIndex = 198
        Me.btnAll.TabStop = False
        Me.btnAll.Text = "!!&All   "
        '
        'lblHeader
        '
        Me.lblHeader.agxText = "!!Choose Commodities"
        Me.lblHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(12, 14)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(323, 25)
        Me.lblHeader.TabIndex = 197
        Me.lblHeader.Text = "!!Choose Commodities"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboCommodities
        '
        Me.cboCommodities.CheckOnClick = True
        Me.cboCommodities.Location = New System.Drawing.Point(12, 38)
        Me.cboCommodities.Name = "cboCommodities"
        Me.cboCommodities.Size = New System.Drawing.Size(323, 332)
        Me.cboCommodities.TabIndex = 6
        '
        'frmNewDatabaseCommodities
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(347, 411)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmNewDatabaseCommodities"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmNewDatabaseCommodities"
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.cboCommodities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents cboCommodities As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblHeader As agxSectionHeaderLabel
End Class
