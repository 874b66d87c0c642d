<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnterpriseSelectMulti
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAll = New GARDENIA.AEButtonWithIconAndText()
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.flxGrid = New agxFlexGrid()
        Me.lblHeader = New agxSectionHeaderLabel()
        CType(Me.flxGrid,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'btnAll
        '
        Me.btnAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Appearance.Options.UseForeColor = true
        Me.btnAll.Image = My.Resources.Resources.imgCheck
        Me.btnAll.Location = New System.Drawing.Point(14, 11)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(50, 21)
        Me.btnAll.TabIndex = 0
        Me.btnAll.TabStop = false
        Me.btnAll.Text = "&All   "
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = true
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(186, 406)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 24)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = true
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(267, 406)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'flxGrid
        '
        Me.flxGrid.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxGrid.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxGrid.ColumnInfo = "10,1,0,0,0,85,Columns:"
        Me.flxGrid.Location = New System.Drawing.Point(12, 33)
        Me.flxGrid.Name = "flxGrid"
        Me.flxGrid.Rows.DefaultSize = 19
        Me.flxGrid.Size = New System.Drawing.Size(332, 355)
        Me.flxGrid.TabIndex = 5
        '
        'lblHeader
        '
        Me.lblHeader.agxText = "!!Enterprises"
        Me.lblHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(12, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(331, 24)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "!!Enterprises"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEnterpriseSelectMulti
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = true
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(352, 439)
        Me.Controls.Add(Me.flxGrid)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.lblHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmEnterpriseSelectMulti"
        Me.Text = "!!Select Enterprises"
        CType(Me.flxGrid,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents btnAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblHeader As agxSectionHeaderLabel
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents flxGrid As agxFlexGrid
End Class
