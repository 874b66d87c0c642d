Partial Class usrPointOfSaleEditLine
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ctxtTdAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cboTdTransType As AEDropDownTD
    Friend WithEvents ctxtTdQuantity As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents txtTdAccount As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtTdDescription As C1.Win.C1Input.C1TextBox
    Friend WithEvents cboTdTax As GARDENIA.AEDropDownString
    Friend WithEvents btnTdEdit As C1.Win.C1Input.C1Button
    Friend WithEvents btnTdDelete As C1.Win.C1Input.C1Button
    Friend WithEvents btnTdAdd As C1.Win.C1Input.C1Button
    Friend WithEvents pnlDetail As System.Windows.Forms.Panel
    Friend WithEvents picButtons As System.Windows.Forms.PictureBox
    Friend WithEvents ctxtTdTotal As C1.Win.C1Input.C1NumericEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(usrPointOfSaleEditLine))
        Me.ctxtTdAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.cboTdTransType = New MELRAREN.AEDropDownTD()
        Me.ctxtTdQuantity = New C1.Win.C1Input.C1NumericEdit()
        Me.ctxtTdTotal = New C1.Win.C1Input.C1NumericEdit()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.txtTdAccount = New C1.Win.C1Input.C1TextBox()
        Me.txtTdDescription = New C1.Win.C1Input.C1TextBox()
        Me.cboTdTax = New GARDENIA.AEDropDownString()
        Me.btnTdEdit = New C1.Win.C1Input.C1Button()
        Me.btnTdDelete = New C1.Win.C1Input.C1Button()
        Me.btnTdAdd = New C1.Win.C1Input.C1Button()
        Me.pnlDetail = New System.Windows.Forms.Panel()
        Me.picButtons = New System.Windows.Forms.PictureBox()
        CType(Me.ctxtTdAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTdTransType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTdQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTdTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTdAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTdDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTdTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctxtTdAmount
        '
        Me.ctxtTdAmount.AutoSize = False
        Me.ctxtTdAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtTdAmount.Location = New System.Drawing.Point(517, 0)
        Me.ctxtTdAmount.Name = "ctxtTdAmount"
        Me.ctxtTdAmount.Size = New System.Drawing.Size(81, 22)
        Me.ctxtTdAmount.TabIndex = 5
        Me.ctxtTdAmount.Tag = Nothing
        Me.ctxtTdAmount.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Middle
        Me.ctxtTdAmount.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cboTdTransType
        '
        Me.cboTdTransType.Location = New System.Drawing.Point(8, 0)
        Me.cboTdTransType.Name = "cboTdTransType"
        Me.cboTdTransType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTdTransType.Size = New System.Drawing.Size(44, 20)
        Me.cboTdTransType.TabIndex = 1
        '
        'ctxtTdQuantity
        '
        Me.ctxtTdQuantity.AutoSize = False
        Me.ctxtTdQuantity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtTdQuantity.Location = New System.Drawing.Point(438, 0)
        Me.ctxtTdQuantity.Name = "ctxtTdQuantity"
        Me.ctxtTdQuantity.Size = New System.Drawing.Size(80, 22)
        Me.ctxtTdQuantity.TabIndex = 4
        Me.ctxtTdQuantity.Tag = Nothing
        Me.ctxtTdQuantity.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Middle
        Me.ctxtTdQuantity.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'ctxtTdTotal
        '
        Me.ctxtTdTotal.AutoSize = False
        Me.ctxtTdTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtTdTotal.Location = New System.Drawing.Point(597, 0)
        Me.ctxtTdTotal.Name = "ctxtTdTotal"
        Me.ctxtTdTotal.Size = New System.Drawing.Size(81, 22)
        Me.ctxtTdTotal.TabIndex = 9
        Me.ctxtTdTotal.TabStop = False
        Me.ctxtTdTotal.Tag = Nothing
        Me.ctxtTdTotal.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Middle
        Me.ctxtTdTotal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblLine.Location = New System.Drawing.Point(0, 0)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(900, 1)
        Me.lblLine.TabIndex = 10
        Me.lblLine.Visible = False
        '
        'txtTdAccount
        '
        Me.txtTdAccount.AutoSize = False
        Me.txtTdAccount.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtTdAccount.Location = New System.Drawing.Point(51, 0)
        Me.txtTdAccount.Name = "txtTdAccount"
        Me.txtTdAccount.Size = New System.Drawing.Size(204, 22)
        Me.txtTdAccount.TabIndex = 2
        Me.txtTdAccount.Tag = Nothing
        Me.txtTdAccount.TextDetached = True
        Me.txtTdAccount.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Middle
        '
        'txtTdDescription
        '
        Me.txtTdDescription.AutoSize = False
        Me.txtTdDescription.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtTdDescription.Location = New System.Drawing.Point(254, 0)
        Me.txtTdDescription.Multiline = True
        Me.txtTdDescription.Name = "txtTdDescription"
        Me.txtTdDescription.Size = New System.Drawing.Size(185, 22)
        Me.txtTdDescription.TabIndex = 3
        Me.txtTdDescription.Tag = Nothing
        Me.txtTdDescription.TextDetached = True
        Me.txtTdDescription.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Middle
        '
        'cboTdTax
        '
        Me.cboTdTax.Location = New System.Drawing.Point(677, 0)
        Me.cboTdTax.Name = "cboTdTax"
        Me.cboTdTax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTdTax.Size = New System.Drawing.Size(55, 20)
        Me.cboTdTax.TabIndex = 11
        '
        'btnTdEdit
        '
        Me.btnTdEdit.Image = CType(resources.GetObject("btnTdEdit.Image"), System.Drawing.Image)
        Me.btnTdEdit.Location = New System.Drawing.Point(732, 0)
        Me.btnTdEdit.Name = "btnTdEdit"
        Me.btnTdEdit.Size = New System.Drawing.Size(20, 21)
        Me.btnTdEdit.TabIndex = 19
        Me.btnTdEdit.TabStop = False
        Me.btnTdEdit.UseVisualStyleBackColor = True
        Me.btnTdEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Control
        '
        'btnTdDelete
        '
        Me.btnTdDelete.Image = CType(resources.GetObject("btnTdDelete.Image"), System.Drawing.Image)
        Me.btnTdDelete.Location = New System.Drawing.Point(752, 0)
        Me.btnTdDelete.Name = "btnTdDelete"
        Me.btnTdDelete.Size = New System.Drawing.Size(20, 21)
        Me.btnTdDelete.TabIndex = 20
        Me.btnTdDelete.TabStop = False
        Me.btnTdDelete.UseVisualStyleBackColor = True
        Me.btnTdDelete.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Control
        '
        'btnTdAdd
        '
        Me.btnTdAdd.Image = CType(resources.GetObject("btnTdAdd.Image"), System.Drawing.Image)
        Me.btnTdAdd.Location = New System.Drawing.Point(772, 0)
        Me.btnTdAdd.Name = "btnTdAdd"
        Me.btnTdAdd.Size = New System.Drawing.Size(20, 21)
        Me.btnTdAdd.TabIndex = 21
        Me.btnTdAdd.TabStop = False
        Me.btnTdAdd.UseVisualStyleBackColor = True
        Me.btnTdAdd.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Control
        '
        'pnlDetail
        '
        Me.pnlDetail.AutoScroll = True
        Me.pnlDetail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlDetail.Location = New System.Drawing.Point(0, 1)
        Me.pnlDetail.Name = "pnlDetail"
        Me.pnlDetail.Size = New System.Drawing.Size(8, 22)
        Me.pnlDetail.TabIndex = 148
        '
        'picButtons
        '
        Me.picButtons.Image = CType(resources.GetObject("picButtons.Image"), System.Drawing.Image)
        Me.picButtons.Location = New System.Drawing.Point(732, 0)
        Me.picButtons.Name = "picButtons"
        Me.picButtons.Size = New System.Drawing.Size(60, 21)
        Me.picButtons.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picButtons.TabIndex = 149
        Me.picButtons.TabStop = False
        '
        'usrPointOfSaleEditLine
        '
        Me.BackColor = System.Drawing.Color.LightGray
        Me.Controls.Add(Me.pnlDetail)
        Me.Controls.Add(Me.txtTdDescription)
        Me.Controls.Add(Me.txtTdAccount)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.ctxtTdAmount)
        Me.Controls.Add(Me.cboTdTransType)
        Me.Controls.Add(Me.ctxtTdQuantity)
        Me.Controls.Add(Me.ctxtTdTotal)
        Me.Controls.Add(Me.cboTdTax)
        Me.Controls.Add(Me.btnTdAdd)
        Me.Controls.Add(Me.btnTdDelete)
        Me.Controls.Add(Me.btnTdEdit)
        Me.Controls.Add(Me.picButtons)
        Me.Name = "usrPointOfSaleEditLine"
        Me.Size = New System.Drawing.Size(793, 22)
        CType(Me.ctxtTdAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTdTransType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTdQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTdTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTdAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTdDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTdTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
