<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalCostAllowanceSetup
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblFiscalYear As agxLabel
    Friend WithEvents cboFiscalYear As AEDropDownFiscal
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tbpMain As System.Windows.Forms.TabPage
    Friend WithEvents tbp101 As System.Windows.Forms.TabPage
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents flx101 As agxFlexGrid
    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton
    Friend WithEvents btnDelete As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFiscalYear = New agxLabel()
        Me.cboFiscalYear = New MELRAREN.AEDropDownFiscal()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpMain = New System.Windows.Forms.TabPage()
        Me.tbp101 = New System.Windows.Forms.TabPage()
        Me.flxMain = New agxFlexGrid()
        Me.flx101 = New agxFlexGrid()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        Me.btnDelete = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpMain.SuspendLayout()
        Me.tbp101.SuspendLayout()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flx101, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFiscalYear
        '
        Me.lblFiscalYear.agxAutoSize = True
        Me.lblFiscalYear.agxText = "!!Fiscal year:"
        Me.lblFiscalYear.AutoSize = True
        Me.lblFiscalYear.BackColor = System.Drawing.Color.Transparent
        Me.lblFiscalYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFiscalYear.Location = New System.Drawing.Point(12, 15)
        Me.lblFiscalYear.Name = "lblFiscalYear"
        Me.lblFiscalYear.Size = New System.Drawing.Size(70, 13)
        Me.lblFiscalYear.TabIndex = 10
        Me.lblFiscalYear.Text = "!!Fiscal year:"
        '
        'cboFiscalYear
        '
        Me.cboFiscalYear.Location = New System.Drawing.Point(100, 12)
        Me.cboFiscalYear.Name = "cboFiscalYear"
        Me.cboFiscalYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFiscalYear.Size = New System.Drawing.Size(170, 20)
        Me.cboFiscalYear.TabIndex = 0
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpMain)
        Me.tabMain.Controls.Add(Me.tbp101)
        Me.tabMain.Location = New System.Drawing.Point(12, 40)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(592, 362)
        Me.tabMain.TabIndex = 1
        '
        'tbpMain
        '
        Me.tbpMain.Controls.Add(Me.flxMain)
        Me.tbpMain.Location = New System.Drawing.Point(4, 22)
        Me.tbpMain.Name = "tbpMain"
        Me.tbpMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpMain.Size = New System.Drawing.Size(584, 336)
        Me.tbpMain.TabIndex = 0
        Me.tbpMain.Text = "!!CCA classes"
        Me.tbpMain.UseVisualStyleBackColor = True
        '
        'tbp101
        '
        Me.tbp101.Controls.Add(Me.flx101)
        Me.tbp101.Location = New System.Drawing.Point(4, 22)
        Me.tbp101.Name = "tbp101"
        Me.tbp101.Padding = New System.Windows.Forms.Padding(3)
        Me.tbp101.Size = New System.Drawing.Size(584, 336)
        Me.tbp101.TabIndex = 1
        Me.tbp101.Text = "!!Class 10.1"
        Me.tbp101.UseVisualStyleBackColor = True
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxMain.Location = New System.Drawing.Point(3, 3)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(578, 330)
        Me.flxMain.TabIndex = 0
        '
        'flx101
        '
        Me.flx101.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flx101.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flx101.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flx101.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flx101.Location = New System.Drawing.Point(3, 3)
        Me.flx101.Name = "flx101"
        Me.flx101.Rows.DefaultSize = 20
        Me.flx101.Size = New System.Drawing.Size(578, 330)
        Me.flx101.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(12, 409)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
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
        Me.btnEdit.TabIndex = 3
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
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "!!&Delete"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(529, 409)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "!!&Close"
        '
        'frmCapitalCostAllowanceSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(616, 441)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.cboFiscalYear)
        Me.Controls.Add(Me.lblFiscalYear)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCapitalCostAllowanceSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Capital Cost Allowance Setup"
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flx101, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpMain.ResumeLayout(False)
        Me.tbp101.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
