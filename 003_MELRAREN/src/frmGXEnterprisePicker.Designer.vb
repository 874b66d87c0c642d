<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXEnterprisePicker
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEnterprisesHeader As MELRAREN.agxSectionHeaderLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents flxList As agxFlexGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXEnterprisePicker))
        Me.lblEnterprisesHeader = New MELRAREN.agxSectionHeaderLabel()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.flxList = New MELRAREN.agxFlexGrid()
        Me.btnAll = New GARDENIA.AEButtonWithIconAndText()
        Me.btnAdd = New GARDENIA.AEButton()
        CType(Me.flxList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEnterprisesHeader
        '
        Me.lblEnterprisesHeader.agxText = "Choose Enterprises"
        Me.lblEnterprisesHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEnterprisesHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEnterprisesHeader.Location = New System.Drawing.Point(10, 10)
        Me.lblEnterprisesHeader.Name = "lblEnterprisesHeader"
        Me.lblEnterprisesHeader.Size = New System.Drawing.Size(330, 24)
        Me.lblEnterprisesHeader.TabIndex = 195
        Me.lblEnterprisesHeader.Text = "Choose Enterprises"
        Me.lblEnterprisesHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(265, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(184, 304)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&OK"
        '
        'flxList
        '
        Me.flxList.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.Free
        Me.flxList.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flxList.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flxList.BackColor = System.Drawing.Color.White
        Me.flxList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxList.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.flxList.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.flxList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flxList.ForeColor = System.Drawing.Color.Black
        Me.flxList.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.flxList.Location = New System.Drawing.Point(10, 34)
        Me.flxList.Name = "flxList"
        Me.flxList.Rows.Count = 1
        Me.flxList.Rows.DefaultSize = 20
        Me.flxList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flxList.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.flxList.Size = New System.Drawing.Size(330, 262)
        Me.flxList.StyleInfo = resources.GetString("flxList.StyleInfo")
        Me.flxList.TabIndex = 0
        '
        'btnAll
        '
        Me.btnAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Appearance.Options.UseForeColor = True
        Me.btnAll.Image = My.Resources.Resources.imgCheck
        Me.btnAll.Location = New System.Drawing.Point(12, 12)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(50, 21)
        Me.btnAll.TabIndex = 196
        Me.btnAll.TabStop = False
        Me.btnAll.Text = "&All   "
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(10, 304)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'frmGXEnterprisePicker
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(348, 335)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.flxList)
        Me.Controls.Add(Me.lblEnterprisesHeader)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGXEnterprisePicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Enterprises"
        CType(Me.flxList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAdd As GARDENIA.AEButton
End Class
