<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXMemorizedSelect
    Inherits MELRAREN.frmBase

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnDelete As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton
    Friend WithEvents btnSelect As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents cflxName As agxFlexGrid

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXMemorizedSelect))
        Me.cflxName = New MELRAREN.agxFlexGrid()
        Me.btnDelete = New GARDENIA.AEButton()
        Me.btnSelect = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.txtFilter = New GARDENIA.AEFilterBox()
        Me.lblFilter = New GARDENIA.AELabel()
        CType(Me.cflxName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cflxName
        '
        Me.cflxName.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxName.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxName.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.cflxName.Location = New System.Drawing.Point(12, 52)
        Me.cflxName.Name = "cflxName"
        Me.cflxName.Rows.DefaultSize = 19
        Me.cflxName.Size = New System.Drawing.Size(345, 281)
        Me.cflxName.StyleInfo = resources.GetString("cflxName.StyleInfo")
        Me.cflxName.TabIndex = 1
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Appearance.Options.UseForeColor = True
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(363, 110)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete..."
        '
        'btnSelect
        '
        Me.btnSelect.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Appearance.Options.UseForeColor = True
        Me.btnSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSelect.Location = New System.Drawing.Point(363, 52)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 2
        Me.btnSelect.Text = "&Select"
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(363, 81)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(363, 310)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'txtFilter
        '
        Me.txtFilter.AEValue = ""
        Me.txtFilter.Location = New System.Drawing.Point(86, 15)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilter.Size = New System.Drawing.Size(271, 20)
        Me.txtFilter.TabIndex = 0
        '
        'lblFilter
        '
        Me.lblFilter.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.Appearance.BorderColor = System.Drawing.Color.DarkGray
        Me.lblFilter.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblFilter.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFilter.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblFilter.Location = New System.Drawing.Point(14, 15)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(71, 20)
        Me.lblFilter.TabIndex = 236
        Me.lblFilter.Text = "Search:"
        '
        'frmGXMemorizedSelect
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(448, 345)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.cflxName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmGXMemorizedSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Memorized Transaction"
        CType(Me.cflxName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFilter As GARDENIA.AEFilterBox
    Friend WithEvents lblFilter As GARDENIA.AELabel
End Class
