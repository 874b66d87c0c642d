<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCommodityPickerMerge
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommodityPickerMerge))
        Me.lblCommoditiesHeader = New agxSectionHeaderLabel()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.flxList = New agxFlexGrid()
        CType(Me.flxList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCommoditiesHeader
        '
        Me.lblCommoditiesHeader.agxText = "Choose Benefits"
        Me.lblCommoditiesHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCommoditiesHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCommoditiesHeader.Location = New System.Drawing.Point(10, 10)
        Me.lblCommoditiesHeader.Name = "lblCommoditiesHeader"
        Me.lblCommoditiesHeader.Size = New System.Drawing.Size(330, 24)
        Me.lblCommoditiesHeader.TabIndex = 195
        Me.lblCommoditiesHeader.Text = "Choose Benefits"
        Me.lblCommoditiesHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(264, 304)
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
        Me.btnOk.Location = New System.Drawing.Point(183, 304)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&OK"
        '
        'flxList
        '
        Me.flxList.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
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
        Me.flxList.Rows.DefaultSize = 19
        Me.flxList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flxList.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.flxList.Size = New System.Drawing.Size(330, 262)
        Me.flxList.StyleInfo = resources.GetString("flxList.StyleInfo")
        Me.flxList.TabIndex = 0
        '
        'frmCommodityPickerMerge
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(348, 335)
        Me.Controls.Add(Me.flxList)
        Me.Controls.Add(Me.lblCommoditiesHeader)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommodityPickerMerge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choose Benefits"
        CType(Me.flxList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblCommoditiesHeader As agxSectionHeaderLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents flxList As agxFlexGrid
End Class
