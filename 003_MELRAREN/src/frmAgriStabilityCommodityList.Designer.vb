<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgriStabilityCommodityList
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As GARDENIA.AEButton

    'Required by the Win Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Win Form Designer
    'It can be modified using the Win Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgriStabilityCommodityList))
        Me.btnClose = New GARDENIA.AEButton()
        Me.cflxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnDelete = New GARDENIA.AEButton()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        Me.flxMain = New MELRAREN.agxFlexGrid()
        Me.txtFilter = New GARDENIA.AEFilterBox()
        Me.lblFilter = New GARDENIA.AELabel()
        Me.lblCommodityTypeLabel = New MELRAREN.agxLabel()
        Me.cboCommodityType = New GARDENIA.AEDropDownInteger()
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCommodityType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(475, 452)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(98, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Cancel"
        '
        'cflxMain
        '
        Me.cflxMain.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.cflxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxMain.Location = New System.Drawing.Point(8, 139)
        Me.cflxMain.Name = "cflxMain"
        Me.cflxMain.Rows.DefaultSize = 20
        Me.cflxMain.Size = New System.Drawing.Size(448, 256)
        Me.cflxMain.StyleInfo = resources.GetString("cflxMain.StyleInfo")
        Me.cflxMain.TabIndex = 3
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Appearance.Options.UseForeColor = True
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(475, 134)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(98, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete..."
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(475, 78)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(98, 23)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(475, 106)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(98, 23)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit"
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.Free
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(8, 78)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(457, 397)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 2
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(251, 39)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilter.Size = New System.Drawing.Size(214, 20)
        Me.txtFilter.TabIndex = 1
        '
        'lblFilter
        '
        Me.lblFilter.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Appearance.BorderColor = System.Drawing.Color.DarkGray
        Me.lblFilter.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFilter.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblFilter.Location = New System.Drawing.Point(251, 17)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(180, 20)
        Me.lblFilter.TabIndex = 234
        Me.lblFilter.Text = "!!Search:"
        '
        'lblCommodityTypeLabel
        '
        Me.lblCommodityTypeLabel.agxText = "!!Commodity type:"
        Me.lblCommodityTypeLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCommodityTypeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblCommodityTypeLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCommodityTypeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCommodityTypeLabel.Location = New System.Drawing.Point(5, 16)
        Me.lblCommodityTypeLabel.Name = "lblCommodityTypeLabel"
        Me.lblCommodityTypeLabel.Size = New System.Drawing.Size(116, 20)
        Me.lblCommodityTypeLabel.TabIndex = 238
        Me.lblCommodityTypeLabel.Text = "!!Commodity type:"
        Me.lblCommodityTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCommodityType
        '
        Me.cboCommodityType.Location = New System.Drawing.Point(8, 39)
        Me.cboCommodityType.Name = "cboCommodityType"
        Me.cboCommodityType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCommodityType.Size = New System.Drawing.Size(215, 20)
        Me.cboCommodityType.TabIndex = 0
        '
        'frmAgriStabilityCommodityList
        '
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(583, 485)
        Me.Controls.Add(Me.lblCommodityTypeLabel)
        Me.Controls.Add(Me.cboCommodityType)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.cflxMain)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.Name = "frmAgriStabilityCommodityList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AgriStability Codes"
        CType(Me.cflxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCommodityType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDelete As GARDENIA.AEButton
    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton
    Friend WithEvents flxMain As MELRAREN.agxFlexGrid
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents txtFilter As GARDENIA.AEFilterBox
    Friend WithEvents lblFilter As GARDENIA.AELabel
    Friend WithEvents lblCommodityTypeLabel As MELRAREN.agxLabel
    Friend WithEvents cboCommodityType As GARDENIA.AEDropDownInteger
End Class
