<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFMProFixedCostExport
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

    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents agxDateRange1 As agxDateRange
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents linBottom As Label
    Friend WithEvents lblAccountMethod As Label
    Friend WithEvents optMethodCash As RadioButton
    Friend WithEvents optMethodAccrual As RadioButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents pnlCriteriaPUC As Panel
    Friend WithEvents lblInstructions As Label
    Friend WithEvents lblDateRenge As Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFMProFixedCostExport))
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblDateRenge = New System.Windows.Forms.Label()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.pnlCriteriaPUC = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optMethodAccrual = New System.Windows.Forms.RadioButton()
        Me.optMethodCash = New System.Windows.Forms.RadioButton()
        Me.lblAccountMethod = New System.Windows.Forms.Label()
        Me.flxMain = New MELRAREN.agxFlexGrid()
        Me.agxDateRange1 = New MELRAREN.agxDateRange()
        Me.linBottom = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.Location = New System.Drawing.Point(410, 517)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(491, 517)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'lblDateRenge
        '
        Me.lblDateRenge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateRenge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateRenge.Location = New System.Drawing.Point(12, 83)
        Me.lblDateRenge.Name = "lblDateRenge"
        Me.lblDateRenge.Size = New System.Drawing.Size(199, 20)
        Me.lblDateRenge.TabIndex = 143
        Me.lblDateRenge.Text = "!!Date Range!!"
        Me.lblDateRenge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInstructions
        '
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblInstructions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstructions.Location = New System.Drawing.Point(12, 7)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(554, 76)
        Me.lblInstructions.TabIndex = 151
        Me.lblInstructions.Text = "!!Instructions!!"
        '
        'pnlCriteriaPUC
        '
        Me.pnlCriteriaPUC.Location = New System.Drawing.Point(0, 0)
        Me.pnlCriteriaPUC.Name = "pnlCriteriaPUC"
        Me.pnlCriteriaPUC.Size = New System.Drawing.Size(200, 100)
        Me.pnlCriteriaPUC.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optMethodAccrual)
        Me.Panel3.Controls.Add(Me.optMethodCash)
        Me.Panel3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Panel3.Location = New System.Drawing.Point(349, 103)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(144, 44)
        Me.Panel3.TabIndex = 140
        '
        'optMethodAccrual
        '
        Me.optMethodAccrual.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodAccrual.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodAccrual.Location = New System.Drawing.Point(0, 0)
        Me.optMethodAccrual.Name = "optMethodAccrual"
        Me.optMethodAccrual.Size = New System.Drawing.Size(144, 24)
        Me.optMethodAccrual.TabIndex = 2
        Me.optMethodAccrual.Text = "!!Accrual!!"
        '
        'optMethodCash
        '
        Me.optMethodCash.Checked = True
        Me.optMethodCash.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodCash.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodCash.Location = New System.Drawing.Point(0, 20)
        Me.optMethodCash.Name = "optMethodCash"
        Me.optMethodCash.Size = New System.Drawing.Size(144, 24)
        Me.optMethodCash.TabIndex = 3
        Me.optMethodCash.TabStop = True
        Me.optMethodCash.Text = "!!Cash!!"
        '
        'lblAccountMethod
        '
        Me.lblAccountMethod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountMethod.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountMethod.Location = New System.Drawing.Point(333, 83)
        Me.lblAccountMethod.Name = "lblAccountMethod"
        Me.lblAccountMethod.Size = New System.Drawing.Size(200, 20)
        Me.lblAccountMethod.TabIndex = 2
        Me.lblAccountMethod.Text = "!!Accounting Method!!"
        Me.lblAccountMethod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.Free
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(13, 164)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(553, 344)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 4
        '
        'agxDateRange1
        '
        Me.agxDateRange1.Location = New System.Drawing.Point(15, 103)
        Me.agxDateRange1.Name = "agxDateRange1"
        Me.agxDateRange1.Size = New System.Drawing.Size(307, 53)
        Me.agxDateRange1.TabIndex = 1
        '
        'linBottom
        '
        Me.linBottom.BackColor = System.Drawing.Color.Black
        Me.linBottom.Location = New System.Drawing.Point(10, 79)
        Me.linBottom.Name = "linBottom"
        Me.linBottom.Size = New System.Drawing.Size(554, 1)
        Me.linBottom.TabIndex = 152
        '
        'frmFMProFixedCostExport
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(582, 547)
        Me.Controls.Add(Me.linBottom)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.agxDateRange1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblDateRenge)
        Me.Controls.Add(Me.lblAccountMethod)
        Me.Controls.Add(Me.lblInstructions)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmFMProFixedCostExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Field Manager PRO Export"
        Me.Panel3.ResumeLayout(False)
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
