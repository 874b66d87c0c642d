<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPurchasesSalesRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ctlDateRange As MELRAREN.agxDateRange
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents optOneContact As System.Windows.Forms.RadioButton
    Friend WithEvents optAllContacts As System.Windows.Forms.RadioButton
    Friend WithEvents grpContact As System.Windows.Forms.GroupBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchasesSalesRptDlg))
        Me.ctlDateRange = New MELRAREN.agxDateRange()
        Me.grpContact = New System.Windows.Forms.GroupBox()
        Me.bizContact = New MELRAREN.AEPickerLabelContact()
        Me.optAllContacts = New System.Windows.Forms.RadioButton()
        Me.optOneContact = New System.Windows.Forms.RadioButton()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.grpContact.SuspendLayout()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctlDateRange
        '
        Me.ctlDateRange.Location = New System.Drawing.Point(6, 19)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(313, 53)
        Me.ctlDateRange.TabIndex = 1
        '
        'grpContact
        '
        Me.grpContact.Controls.Add(Me.bizContact)
        Me.grpContact.Controls.Add(Me.optAllContacts)
        Me.grpContact.Controls.Add(Me.optOneContact)
        Me.grpContact.Location = New System.Drawing.Point(12, 102)
        Me.grpContact.Name = "grpContact"
        Me.grpContact.Size = New System.Drawing.Size(399, 89)
        Me.grpContact.TabIndex = 1
        Me.grpContact.TabStop = False
        Me.grpContact.Text = "Customer"
        '
        'bizContact
        '
        Me.bizContact.AEValue = ""
        Me.bizContact.Location = New System.Drawing.Point(113, 25)
        Me.bizContact.Name = "bizContact"
        Me.bizContact.Size = New System.Drawing.Size(272, 20)
        Me.bizContact.TabIndex = 4
        '
        'optAllContacts
        '
        Me.optAllContacts.Checked = True
        Me.optAllContacts.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAllContacts.Location = New System.Drawing.Point(16, 52)
        Me.optAllContacts.Name = "optAllContacts"
        Me.optAllContacts.Size = New System.Drawing.Size(160, 25)
        Me.optAllContacts.TabIndex = 3
        Me.optAllContacts.TabStop = True
        Me.optAllContacts.Text = "All"
        '
        'optOneContact
        '
        Me.optOneContact.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optOneContact.Location = New System.Drawing.Point(16, 22)
        Me.optOneContact.Name = "optOneContact"
        Me.optOneContact.Size = New System.Drawing.Size(160, 25)
        Me.optOneContact.TabIndex = 0
        Me.optOneContact.Text = "Single"
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.ctlDateRange)
        Me.grpDate.Location = New System.Drawing.Point(12, 12)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(399, 84)
        Me.grpDate.TabIndex = 0
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date"
        '
        'frmPurchasesSalesRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(422, 200)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.grpContact)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPurchasesSalesRptDlg"
        Me.Text = "Purchase / Sale Analysis Report Setup"
        Me.grpContact.ResumeLayout(False)
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bizContact As AEPickerLabelContact
End Class
