<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalAssetSetup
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
    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton
    Friend WithEvents btnDelete As GARDENIA.AEButton
    Friend WithEvents btnSplit As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents cboGroupBy As GARDENIA.AEDropDownInteger

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFilter = New agxLabel()
        Me.lblGroupBy = New agxLabel()
        Me.cboFilter = New GARDENIA.AEDropDownInteger()
        Me.cboGroupBy = New GARDENIA.AEDropDownInteger()
        Me.cflxMain = New agxFlexGrid()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        Me.btnDelete = New GARDENIA.AEButton()
        Me.btnSplit = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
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
        Me.cflxMain.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(12, 409)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "!!&Add"
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(93, 409)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "!!&Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Appearance.Options.UseForeColor = True
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(174, 409)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "!!&Delete"
        '
        'btnSplit
        '
        Me.btnSplit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSplit.Appearance.Options.UseForeColor = True
        Me.btnSplit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSplit.Location = New System.Drawing.Point(255, 409)
        Me.btnSplit.Name = "btnSplit"
        Me.btnSplit.Size = New System.Drawing.Size(75, 23)
        Me.btnSplit.TabIndex = 6
        Me.btnSplit.Text = "!!S&plit"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(437, 409)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "!!&Close"
        '
        'frmCapitalAssetSetup
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(519, 439)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSplit)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.cboGroupBy)
        Me.Controls.Add(Me.cboFilter)
        Me.Controls.Add(Me.lblGroupBy)
        Me.Controls.Add(Me.lblFilter)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCapitalAssetSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Capital Assets"
        CType(Me.cboFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGroupBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
