<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXMemorizedEdit
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents ctxtDescription As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtType As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctxtName As C1.Win.C1Input.C1TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New GARDENIA.AEButton
        Me.btnCancel = New GARDENIA.AEButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ctxtDescription = New C1.Win.C1Input.C1TextBox
        Me.ctxtType = New C1.Win.C1Input.C1TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ctxtName = New C1.Win.C1Input.C1TextBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.ctxtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name:"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(192, 226)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 37
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(272, 226)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 38
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ctxtDescription)
        Me.GroupBox1.Controls.Add(Me.ctxtType)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 143)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Memorized document"
        '
        'ctxtDescription
        '
        Me.ctxtDescription.Enabled = False
        Me.ctxtDescription.Location = New System.Drawing.Point(16, 103)
        Me.ctxtDescription.MaxLength = 50
        Me.ctxtDescription.Name = "ctxtDescription"
        Me.ctxtDescription.Size = New System.Drawing.Size(304, 20)
        Me.ctxtDescription.TabIndex = 42
        Me.ctxtDescription.Tag = Nothing
        '
        'ctxtType
        '
        Me.ctxtType.Enabled = False
        Me.ctxtType.Location = New System.Drawing.Point(16, 45)
        Me.ctxtType.Name = "ctxtType"
        Me.ctxtType.Size = New System.Drawing.Size(160, 20)
        Me.ctxtType.TabIndex = 41
        Me.ctxtType.Tag = Nothing
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 22)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Description:"
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(16, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Type:"
        '
        'ctxtName
        '
        Me.ctxtName.Location = New System.Drawing.Point(16, 37)
        Me.ctxtName.MaxLength = 50
        Me.ctxtName.Name = "ctxtName"
        Me.ctxtName.Size = New System.Drawing.Size(264, 20)
        Me.ctxtName.TabIndex = 40
        Me.ctxtName.Tag = Nothing
        '
        'frmGXMemorizedEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(354, 257)
        Me.Controls.Add(Me.ctxtName)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmGXMemorizedEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Memorized Transaction"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ctxtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
