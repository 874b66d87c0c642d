<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountReferenceRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkT1163 As GARDENIA.AECheckEdit
    Friend WithEvents chkInventory As GARDENIA.AECheckEdit
    Friend WithEvents chkInvAdj As GARDENIA.AECheckEdit
    Friend WithEvents chkMandatory As GARDENIA.AECheckEdit
    Friend WithEvents chkCCA As GARDENIA.AECheckEdit
    Friend WithEvents chkCashflow As GARDENIA.AECheckEdit
    Friend WithEvents chkT2042 As GARDENIA.AECheckEdit
    Friend WithEvents lblModulesToInclude As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountReferenceRptDlg))
        Me.lblModulesToInclude = New System.Windows.Forms.Label()
        Me.chkT2042 = New GARDENIA.AECheckEdit()
        Me.chkT1163 = New GARDENIA.AECheckEdit()
        Me.chkMandatory = New GARDENIA.AECheckEdit()
        Me.chkCCA = New GARDENIA.AECheckEdit()
        Me.chkCashflow = New GARDENIA.AECheckEdit()
        Me.chkInvAdj = New GARDENIA.AECheckEdit()
        Me.chkInventory = New GARDENIA.AECheckEdit()
        Me.SuspendLayout()
        '
        'lblModulesToInclude
        '
        Me.lblModulesToInclude.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.lblModulesToInclude.Location = New System.Drawing.Point(8, 14)
        Me.lblModulesToInclude.Name = "lblModulesToInclude"
        Me.lblModulesToInclude.Size = New System.Drawing.Size(360, 16)
        Me.lblModulesToInclude.TabIndex = 5
        Me.lblModulesToInclude.Text = "Modules to include:"
        '
        'chkT2042
        '
        Me.chkT2042.BackColor = System.Drawing.Color.Transparent
        Me.chkT2042.Checked = True
        Me.chkT2042.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkT2042.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.chkT2042.Location = New System.Drawing.Point(32, 40)
        Me.chkT2042.Name = "chkT2042"
        Me.chkT2042.Size = New System.Drawing.Size(446, 27)
        Me.chkT2042.TabIndex = 0
        Me.chkT2042.Text = "T2042 lines"
        '
        'chkT1163
        '
        Me.chkT1163.BackColor = System.Drawing.Color.Transparent
        Me.chkT1163.Checked = True
        Me.chkT1163.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkT1163.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.chkT1163.Location = New System.Drawing.Point(32, 70)
        Me.chkT1163.Name = "chkT1163"
        Me.chkT1163.Size = New System.Drawing.Size(446, 27)
        Me.chkT1163.TabIndex = 1
        Me.chkT1163.Text = "AgriStability and T1163/T1273  lines"
        '
        'chkMandatory
        '
        Me.chkMandatory.BackColor = System.Drawing.Color.Transparent
        Me.chkMandatory.Checked = True
        Me.chkMandatory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMandatory.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.chkMandatory.Location = New System.Drawing.Point(32, 100)
        Me.chkMandatory.Name = "chkMandatory"
        Me.chkMandatory.Size = New System.Drawing.Size(446, 27)
        Me.chkMandatory.TabIndex = 2
        Me.chkMandatory.Text = "Mandatory accounts"
        '
        'chkCCA
        '
        Me.chkCCA.BackColor = System.Drawing.Color.Transparent
        Me.chkCCA.Checked = True
        Me.chkCCA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCCA.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.chkCCA.Location = New System.Drawing.Point(32, 130)
        Me.chkCCA.Name = "chkCCA"
        Me.chkCCA.Size = New System.Drawing.Size(446, 27)
        Me.chkCCA.TabIndex = 3
        Me.chkCCA.Text = "CCA schedule"
        '
        'chkCashflow
        '
        Me.chkCashflow.BackColor = System.Drawing.Color.Transparent
        Me.chkCashflow.Checked = True
        Me.chkCashflow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCashflow.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.chkCashflow.Location = New System.Drawing.Point(32, 220)
        Me.chkCashflow.Name = "chkCashflow"
        Me.chkCashflow.Size = New System.Drawing.Size(448, 27)
        Me.chkCashflow.TabIndex = 6
        Me.chkCashflow.Text = "Cashflow sections"
        '
        'chkInvAdj
        '
        Me.chkInvAdj.BackColor = System.Drawing.Color.Transparent
        Me.chkInvAdj.Checked = True
        Me.chkInvAdj.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInvAdj.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.chkInvAdj.Location = New System.Drawing.Point(32, 190)
        Me.chkInvAdj.Name = "chkInvAdj"
        Me.chkInvAdj.Size = New System.Drawing.Size(448, 27)
        Me.chkInvAdj.TabIndex = 5
        Me.chkInvAdj.Text = "Inventory adjustment accounts"
        '
        'chkInventory
        '
        Me.chkInventory.BackColor = System.Drawing.Color.Transparent
        Me.chkInventory.Checked = True
        Me.chkInventory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInventory.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.chkInventory.Location = New System.Drawing.Point(32, 160)
        Me.chkInventory.Name = "chkInventory"
        Me.chkInventory.Size = New System.Drawing.Size(448, 27)
        Me.chkInventory.TabIndex = 4
        Me.chkInventory.Text = "Inventory accounts"
        '
        'frmAccountReferenceRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(510, 295)
        Me.Controls.Add(Me.chkCashflow)
        Me.Controls.Add(Me.chkInvAdj)
        Me.Controls.Add(Me.chkInventory)
        Me.Controls.Add(Me.chkCCA)
        Me.Controls.Add(Me.chkMandatory)
        Me.Controls.Add(Me.chkT1163)
        Me.Controls.Add(Me.chkT2042)
        Me.Controls.Add(Me.lblModulesToInclude)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccountReferenceRptDlg"
        Me.Text = "Account Reference Report Setup"
        Me.ResumeLayout(False)

    End Sub

End Class
