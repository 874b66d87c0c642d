Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionRecap
    Inherits frmBase

    'Component overrides dispose to clean up component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As GARDENIA.AEButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTransNo = New System.Windows.Forms.Label()
        Me.lblTransDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTransDescription = New System.Windows.Forms.Label()
        Me.flxMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnClose = New GARDENIA.AEButton()
        Me.lblDebitTotal = New System.Windows.Forms.Label()
        Me.lblCreditTotal = New System.Windows.Forms.Label()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(7, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Reference:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(119, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTransNo
        '
        Me.lblTransNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransNo.Location = New System.Drawing.Point(8, 27)
        Me.lblTransNo.Name = "lblTransNo"
        Me.lblTransNo.Size = New System.Drawing.Size(104, 20)
        Me.lblTransNo.TabIndex = 1
        Me.lblTransNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTransDate
        '
        Me.lblTransDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransDate.Location = New System.Drawing.Point(120, 27)
        Me.lblTransDate.Name = "lblTransDate"
        Me.lblTransDate.Size = New System.Drawing.Size(96, 20)
        Me.lblTransDate.TabIndex = 2
        Me.lblTransDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(223, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 16)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTransDescription
        '
        Me.lblTransDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransDescription.Location = New System.Drawing.Point(224, 27)
        Me.lblTransDescription.Name = "lblTransDescription"
        Me.lblTransDescription.Size = New System.Drawing.Size(456, 20)
        Me.lblTransDescription.TabIndex = 3
        Me.lblTransDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flxMain
        '
        Me.flxMain.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.flxMain.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(8, 54)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 19
        Me.flxMain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.flxMain.Size = New System.Drawing.Size(672, 208)
        Me.flxMain.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(605, 314)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "&Close"
        '
        'lblDebitTotal
        '
        Me.lblDebitTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebitTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDebitTotal.Location = New System.Drawing.Point(472, 270)
        Me.lblDebitTotal.Name = "lblDebitTotal"
        Me.lblDebitTotal.Size = New System.Drawing.Size(104, 20)
        Me.lblDebitTotal.TabIndex = 5
        Me.lblDebitTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditTotal
        '
        Me.lblCreditTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCreditTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCreditTotal.Location = New System.Drawing.Point(584, 270)
        Me.lblCreditTotal.Name = "lblCreditTotal"
        Me.lblCreditTotal.Size = New System.Drawing.Size(96, 20)
        Me.lblCreditTotal.TabIndex = 6
        Me.lblCreditTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmTransactionRecap
        '
        AEDialog = True
        AERememberDialogSize = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(686, 344)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.lblCreditTotal)
        Me.Controls.Add(Me.lblDebitTotal)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTransDescription)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTransDate)
        Me.Controls.Add(Me.lblTransNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmTransactionRecap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transaction Recap"
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents flxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCreditTotal As Label
    Friend WithEvents lblDebitTotal As Label
    Friend WithEvents lblTransDescription As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblTransDate As Label
    Friend WithEvents lblTransNo As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
End Class
