<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactList
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnDelete As GARDENIA.AEButton
    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton
    Friend WithEvents flxMain As agxFlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContactList))
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnDelete = New GARDENIA.AEButton()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        Me.flxMain = New agxFlexGrid()
        Me.btnMerge = New GARDENIA.AEButton()
        Me.txtFilter = New GARDENIA.AEFilterBox()
        Me.lblFilter = New GARDENIA.AELabel()
        Me.chkShowContactsLastNameFirst = New GARDENIA.AECheckEdit()
        Me.btnImport = New GARDENIA.AEButtonMenu()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowContactsLastNameFirst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(452, 477)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "&Close"
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Appearance.Options.UseForeColor = True
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(452, 120)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete..."
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(452, 62)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(452, 91)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(90, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(12, 62)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(431, 397)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 1
        '
        'btnMerge
        '
        Me.btnMerge.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnMerge.Appearance.Options.UseForeColor = True
        Me.btnMerge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMerge.Location = New System.Drawing.Point(452, 149)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Size = New System.Drawing.Size(90, 23)
        Me.btnMerge.TabIndex = 5
        Me.btnMerge.Text = "&Merge..."
        '
        'txtFilter
        '
        Me.txtFilter.AEValue = ""
        Me.txtFilter.EditValue = ""
        Me.txtFilter.Location = New System.Drawing.Point(86, 20)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilter.Size = New System.Drawing.Size(357, 20)
        Me.txtFilter.TabIndex = 0
        '
        'lblFilter
        '
        Me.lblFilter.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Appearance.BorderColor = System.Drawing.Color.DarkGray
        Me.lblFilter.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFilter.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.lblFilter.Location = New System.Drawing.Point(14, 20)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(71, 20)
        Me.lblFilter.TabIndex = 234
        Me.lblFilter.Text = "Search:"
        '
        'chkShowContactsLastNameFirst
        '
        Me.chkShowContactsLastNameFirst.Location = New System.Drawing.Point(10, 481)
        Me.chkShowContactsLastNameFirst.Name = "chkShowContactsLastNameFirst"
        Me.chkShowContactsLastNameFirst.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowContactsLastNameFirst.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkShowContactsLastNameFirst.Properties.AutoWidth = True
        Me.chkShowContactsLastNameFirst.Properties.Caption = "!!Last Name First"
        Me.chkShowContactsLastNameFirst.Properties.FullFocusRect = True
        Me.chkShowContactsLastNameFirst.Size = New System.Drawing.Size(104, 19)
        Me.chkShowContactsLastNameFirst.TabIndex = 6
        '
        'btnImport
        '
        Me.btnImport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnImport.Appearance.Options.UseForeColor = True
        Me.btnImport.Location = New System.Drawing.Point(452, 178)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(90, 23)
        Me.btnImport.TabIndex = 6
        Me.btnImport.Text = "!!&Import..."
        '
        'frmContactList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(551, 509)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.chkShowContactsLastNameFirst)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmContactList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Card"
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowContactsLastNameFirst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMerge As GARDENIA.AEButton
    Friend WithEvents txtFilter As GARDENIA.AEFilterBox
    Friend WithEvents lblFilter As GARDENIA.AELabel
    Friend WithEvents chkShowContactsLastNameFirst As GARDENIA.AECheckEdit
    Friend WithEvents btnImport As GARDENIA.AEButtonMenu
End Class
