<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalAssetPicker
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblFilter As agxLabel
    Friend WithEvents lblGroupBy As agxLabel
    Friend WithEvents cboFilter As GARDENIA.AEDropDownInteger
    Friend WithEvents cflxMain As agxFlexGrid
    Friend WithEvents btnSelect As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents cboGroupBy As GARDENIA.AEDropDownInteger

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalAssetPicker))
        Me.lblFilter = New agxLabel()
        Me.lblGroupBy = New agxLabel()
        Me.cboFilter = New GARDENIA.AEDropDownInteger()
        Me.cboGroupBy = New GARDENIA.AEDropDownInteger()
        Me.cflxMain = New agxFlexGrid()
        Me.btnSelect = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        CType(Me.cboFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGroupBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFilter
        '
        Me.lblFilter.agxAutoSize = True
        Me.lblFilter.agxText = "!!Filter:"
        Me.lblFilter.AutoSize = True
        Me.lblFilter.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFilter.Location = New System.Drawing.Point(12, 15)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(43, 13)
        Me.lblFilter.TabIndex = 0
        Me.lblFilter.Text = "!!Filter:"
        '
        'lblGroupBy
        '
        Me.lblGroupBy.agxAutoSize = True
        Me.lblGroupBy.agxText = "!!Group by:"
        Me.lblGroupBy.AutoSize = True
        Me.lblGroupBy.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupBy.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblGroupBy.Location = New System.Drawing.Point(255, 15)
        Me.lblGroupBy.Name = "lblGroupBy"
        Me.lblGroupBy.Size = New System.Drawing.Size(63, 13)
        Me.lblGroupBy.TabIndex = 2
        Me.lblGroupBy.Text = "!!Group by:"
        '
        'cboFilter
        '
        Me.cboFilter.Location = New System.Drawing.Point(79, 12)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFilter.Size = New System.Drawing.Size(170, 20)
        Me.cboFilter.TabIndex = 0
        '
        'cboGroupBy
        '
        Me.cboGroupBy.Location = New System.Drawing.Point(341, 12)
        Me.cboGroupBy.Name = "cboGroupBy"
        Me.cboGroupBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGroupBy.Size = New System.Drawing.Size(170, 20)
        Me.cboGroupBy.TabIndex = 1
        '
        'cflxMain
        '
        Me.cflxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(12, 39)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 20
        Me.cflxMain.Size = New System.Drawing.Size(499, 344)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 2
        '
        'btnSelect
        '
        Me.btnSelect.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Appearance.Options.UseForeColor = True
        Me.btnSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSelect.Location = New System.Drawing.Point(356, 409)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.Text = "&Select"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(437, 409)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'frmCapitalAssetPicker
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(519, 439)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.cboGroupBy)
        Me.Controls.Add(Me.cboFilter)
        Me.Controls.Add(Me.lblGroupBy)
        Me.Controls.Add(Me.lblFilter)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCapitalAssetPicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Capital Assets"
        CType(Me.cboFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGroupBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
