<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportConsole
    Inherits MELRAREN.frmBase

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
        Me.flwMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnGenerate = New GARDENIA.AEButtonWithIconAndText()
        Me.lblBackColour = New System.Windows.Forms.Label()
        Me.lblFocusOffColor = New System.Windows.Forms.Label()
        Me.lblFocusOnColor = New System.Windows.Forms.Label()
        Me.numMenu = New System.Windows.Forms.NumericUpDown()
        Me.pnlCriteria = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnGenerateGrid = New GARDENIA.AEButtonWithIconAndText()
        Me.flwButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTitleLine = New System.Windows.Forms.Label()
        CType(Me.numMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'flwMain
        '
        Me.flwMain.AutoScroll = True
        Me.flwMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.flwMain.Location = New System.Drawing.Point(2, 2)
        Me.flwMain.Margin = New System.Windows.Forms.Padding(0)
        Me.flwMain.Name = "flwMain"
        Me.flwMain.Padding = New System.Windows.Forms.Padding(3)
        Me.flwMain.Size = New System.Drawing.Size(238, 542)
        Me.flwMain.TabIndex = 0
        Me.flwMain.TabStop = True
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(311, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "!!&Close"
        '
        'btnGenerate
        '
        Me.btnGenerate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGenerate.Appearance.Options.UseForeColor = True
        Me.btnGenerate.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGenerate.Image = My.Resources.Resources.imgDocument
        Me.btnGenerate.Location = New System.Drawing.Point(175, 3)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(130, 23)
        Me.btnGenerate.TabIndex = 3
        Me.btnGenerate.Text = "!!Pa&ge View"
        '
        'lblBackColour
        '
        Me.lblBackColour.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lblBackColour.Location = New System.Drawing.Point(270, 519)
        Me.lblBackColour.Name = "lblBackColour"
        Me.lblBackColour.Size = New System.Drawing.Size(52, 23)
        Me.lblBackColour.TabIndex = 121
        Me.lblBackColour.Visible = False
        '
        'lblFocusOffColor
        '
        Me.lblFocusOffColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lblFocusOffColor.Location = New System.Drawing.Point(328, 520)
        Me.lblFocusOffColor.Name = "lblFocusOffColor"
        Me.lblFocusOffColor.Size = New System.Drawing.Size(52, 23)
        Me.lblFocusOffColor.TabIndex = 123
        Me.lblFocusOffColor.Visible = False
        '
        'lblFocusOnColor
        '
        Me.lblFocusOnColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblFocusOnColor.Location = New System.Drawing.Point(386, 519)
        Me.lblFocusOnColor.Name = "lblFocusOnColor"
        Me.lblFocusOnColor.Size = New System.Drawing.Size(52, 23)
        Me.lblFocusOnColor.TabIndex = 124
        Me.lblFocusOnColor.Visible = False
        '
        'numMenu
        '
        Me.numMenu.Location = New System.Drawing.Point(502, 521)
        Me.numMenu.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMenu.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numMenu.Name = "numMenu"
        Me.numMenu.Size = New System.Drawing.Size(48, 20)
        Me.numMenu.TabIndex = 125
        '
        'pnlCriteria
        '
        Me.pnlCriteria.BackColor = System.Drawing.Color.Transparent
        Me.pnlCriteria.Location = New System.Drawing.Point(243, 57)
        Me.pnlCriteria.Name = "pnlCriteria"
        Me.pnlCriteria.Size = New System.Drawing.Size(711, 458)
        Me.pnlCriteria.TabIndex = 1
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.DimGray
        Me.lblTitle.Location = New System.Drawing.Point(243, 2)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(2, 4, 2, 2)
        Me.lblTitle.Size = New System.Drawing.Size(711, 33)
        Me.lblTitle.TabIndex = 127
        Me.lblTitle.Text = "Report Title"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(444, 519)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 23)
        Me.Label1.TabIndex = 128
        Me.Label1.Visible = False
        '
        'btnGenerateGrid
        '
        Me.btnGenerateGrid.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGenerateGrid.Appearance.Options.UseForeColor = True
        Me.btnGenerateGrid.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGenerateGrid.Image = My.Resources.Resources.imgTable
        Me.btnGenerateGrid.Location = New System.Drawing.Point(39, 3)
        Me.btnGenerateGrid.Name = "btnGenerateGrid"
        Me.btnGenerateGrid.Size = New System.Drawing.Size(130, 23)
        Me.btnGenerateGrid.TabIndex = 130
        Me.btnGenerateGrid.Text = "!!Table &View"
        '
        'flwButtons
        '
        Me.flwButtons.Controls.Add(Me.btnClose)
        Me.flwButtons.Controls.Add(Me.btnGenerate)
        Me.flwButtons.Controls.Add(Me.btnGenerateGrid)
        Me.flwButtons.Location = New System.Drawing.Point(566, 516)
        Me.flwButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.flwButtons.Name = "flwButtons"
        Me.flwButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.flwButtons.Size = New System.Drawing.Size(389, 30)
        Me.flwButtons.TabIndex = 130
        '
        'lblTitleLine
        '
        Me.lblTitleLine.BackColor = System.Drawing.Color.DarkGray
        Me.lblTitleLine.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitleLine.ForeColor = System.Drawing.Color.DimGray
        Me.lblTitleLine.Location = New System.Drawing.Point(252, 37)
        Me.lblTitleLine.Name = "lblTitleLine"
        Me.lblTitleLine.Padding = New System.Windows.Forms.Padding(4, 3, 2, 2)
        Me.lblTitleLine.Size = New System.Drawing.Size(1000, 2)
        Me.lblTitleLine.TabIndex = 131
        '
        'frmReportConsole
        '
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(957, 547)
        Me.Controls.Add(Me.lblTitleLine)
        Me.Controls.Add(Me.flwButtons)
        Me.Controls.Add(Me.pnlCriteria)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.numMenu)
        Me.Controls.Add(Me.lblFocusOnColor)
        Me.Controls.Add(Me.lblFocusOffColor)
        Me.Controls.Add(Me.lblBackColour)
        Me.Controls.Add(Me.flwMain)
        Me.DoubleBuffered = True
        Me.KeyPreview = True
        Me.Name = "frmReportConsole"
        Me.Text = "!!Reports"
        CType(Me.numMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flwMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnGenerate As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblBackColour As System.Windows.Forms.Label
    Friend WithEvents lblFocusOffColor As System.Windows.Forms.Label
    Friend WithEvents lblFocusOnColor As System.Windows.Forms.Label
    Friend WithEvents numMenu As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlCriteria As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnGenerateGrid As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents flwButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblTitleLine As System.Windows.Forms.Label
End Class
