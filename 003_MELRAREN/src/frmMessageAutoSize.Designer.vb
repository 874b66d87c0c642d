<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageAutoSize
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
        Me.tblTopRow = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMessage = New MELRAREN.agxLabelAutoSize()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.tblMain.SuspendLayout()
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
        Me.tblButtons.Padding = New System.Windows.Forms.Padding(10, 0, 10, 8)
        Me.tblButtons.RowCount = 1
        Me.tblButtons.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblButtons.Size = New System.Drawing.Size(40, 8)
        Me.tblButtons.TabIndex = 1
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.Controls.Add(Me.tblTopRow, 0, 0)
        Me.tblMain.Controls.Add(Me.tblButtons, 0, 1)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 2
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.Size = New System.Drawing.Size(209, 56)
        Me.tblMain.TabIndex = 0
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
        'frmMessageAutoSize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(209, 56)
        Me.Controls.Add(Me.tblMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessageAutoSize"
        Me.Text = "frmMessageAutoSize"
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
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
End Class
