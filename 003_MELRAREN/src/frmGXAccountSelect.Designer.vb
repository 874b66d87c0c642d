<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXAccountSelect
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSelect As GARDENIA.AEButton
    Friend WithEvents lblDescription As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXAccountSelect))
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.btnSelect = New GARDENIA.AEButton()
        Me.flxMain = New agxFlexGrid()
        Me.txtFilter = New GARDENIA.AEFilterBox()
        Me.lblFilter = New GARDENIA.AELabel()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(381, 429)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(7, 429)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'lblDescription
        '
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(8, 8)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(448, 40)
        Me.lblDescription.TabIndex = 20
        Me.lblDescription.Text = "Select an account from the list. Only those accounts relevant to the current task " &
    "will be shown. Only postable accounts can be selected."
        '
        'btnSelect
        '
        Me.btnSelect.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Appearance.Options.UseForeColor = True
        Me.btnSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSelect.Location = New System.Drawing.Point(300, 429)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.Text = "&Select"
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(8, 89)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(448, 328)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 1
        '
        'txtFilter
        '
        Me.txtFilter.AEValue = ""
        Me.txtFilter.EditValue = ""
        Me.txtFilter.Location = New System.Drawing.Point(79, 52)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilter.Size = New System.Drawing.Size(377, 20)
        Me.txtFilter.TabIndex = 0
        '
        'lblFilter
        '
        Me.lblFilter.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Appearance.BorderColor = System.Drawing.Color.DarkGray
        Me.lblFilter.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFilter.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblFilter.Location = New System.Drawing.Point(7, 52)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(71, 20)
        Me.lblFilter.TabIndex = 236
        Me.lblFilter.Text = "Search:"
        '
        'frmGXAccountSelect
        '
        Me.AEDialog = True
        Me.AERememberDialogSize = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(466, 463)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGXAccountSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Postable Account"
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFilter As GARDENIA.AEFilterBox
    Friend WithEvents lblFilter As GARDENIA.AELabel
End Class
