<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageCheck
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
        Me.components = New System.ComponentModel.Container()
        Me.tblButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tblBottomRow = New System.Windows.Forms.TableLayoutPanel()
        Me.chkDontShowThis = New GARDENIA.AECheckEdit()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tblTopRow = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMessage = New MELRAREN.agxLabelAutoSize()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.tblMain.SuspendLayout()
        Me.tblBottomRow.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblTopRow.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblButtons
        '
        Me.tblButtons.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tblButtons.AutoSize = True
        Me.tblButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblButtons.ColumnCount = 1
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblButtons.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.tblButtons.Location = New System.Drawing.Point(84, 42)
        Me.tblButtons.Name = "tblButtons"
        Me.tblButtons.Padding = New System.Windows.Forms.Padding(10, 0, 10, 5)
        Me.tblButtons.RowCount = 1
        Me.tblButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblButtons.Size = New System.Drawing.Size(40, 5)
        Me.tblButtons.TabIndex = 2
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.Controls.Add(Me.tblBottomRow, 0, 2)
        Me.tblMain.Controls.Add(Me.tblTopRow, 0, 0)
        Me.tblMain.Controls.Add(Me.tblButtons, 0, 1)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 3
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.Size = New System.Drawing.Size(209, 85)
        Me.tblMain.TabIndex = 9
        '
        'tblBottomRow
        '
        Me.tblBottomRow.AutoSize = True
        Me.tblBottomRow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblBottomRow.ColumnCount = 2
        Me.tblBottomRow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblBottomRow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblBottomRow.Controls.Add(Me.chkDontShowThis, 1, 0)
        Me.tblBottomRow.Controls.Add(Me.PictureBox1, 0, 0)
        Me.tblBottomRow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblBottomRow.Location = New System.Drawing.Point(3, 53)
        Me.tblBottomRow.Name = "tblBottomRow"
        Me.tblBottomRow.RowCount = 1
        Me.tblBottomRow.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblBottomRow.Size = New System.Drawing.Size(203, 29)
        Me.tblBottomRow.TabIndex = 3
        '
        'chkDontShowThis
        '
        Me.chkDontShowThis.Text = " Don't show this again"
        Me.chkDontShowThis.AutoSize = True
        Me.chkDontShowThis.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkDontShowThis.Location = New System.Drawing.Point(11, 4)
        Me.chkDontShowThis.Margin = New System.Windows.Forms.Padding(4, 4, 4, 6)
        Me.chkDontShowThis.MaximumSize = New System.Drawing.Size(450, 0)
        Me.chkDontShowThis.Name = "chkDontShowThis"
        Me.chkDontShowThis.Size = New System.Drawing.Size(137, 18)
        Me.chkDontShowThis.TabIndex = 1
        Me.chkDontShowThis.Text = " Don't show this again"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Padding = New System.Windows.Forms.Padding(5)
        Me.PictureBox1.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'tblTopRow
        '
        Me.tblTopRow.AutoSize = True
        Me.tblTopRow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblTopRow.ColumnCount = 2
        Me.tblTopRow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblTopRow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblTopRow.Controls.Add(Me.lblMessage, 1, 0)
        Me.tblTopRow.Controls.Add(Me.picIcon, 0, 0)
        Me.tblTopRow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblTopRow.Location = New System.Drawing.Point(3, 3)
        Me.tblTopRow.Name = "tblTopRow"
        Me.tblTopRow.RowCount = 1
        Me.tblTopRow.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblTopRow.Size = New System.Drawing.Size(203, 33)
        Me.tblTopRow.TabIndex = 0
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(55, 4)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 6)
        Me.lblMessage.MaximumSize = New System.Drawing.Size(450, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(100, 23)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Text = "agxLabelAutoSize"
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(3, 3)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Padding = New System.Windows.Forms.Padding(5)
        Me.picIcon.Size = New System.Drawing.Size(1, 1)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 2
        Me.picIcon.TabStop = False
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'frmMessagwOptional
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(209, 85)
        Me.Controls.Add(Me.tblMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessagwOptional"
        Me.Text = "frmMessageOptional"
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.tblBottomRow.ResumeLayout(False)
        Me.tblBottomRow.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblTopRow.ResumeLayout(False)
        Me.tblTopRow.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As agxLabelAutoSize
    Friend WithEvents tblButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblTopRow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents tblBottomRow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkDontShowThis As GARDENIA.AECheckEdit
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
