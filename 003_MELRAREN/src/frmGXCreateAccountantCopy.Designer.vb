<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXCreateAccountantCopy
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
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblHorizontalLine = New System.Windows.Forms.Label()
        Me.lblVerticalLine = New System.Windows.Forms.Label()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblDividerDate = New MELRAREN.agxLabel()
        Me.btnSave = New GARDENIA.AEButton()
        Me.lblAfterHeader = New MELRAREN.agxLabel()
        Me.lblBeforeHeader = New MELRAREN.agxLabel()
        Me.lblAfterDateDetails = New MELRAREN.agxLabel()
        Me.lblBeforeDateDetails = New MELRAREN.agxLabel()
        Me.txtDividerDate = New GARDENIA.AEDateEdit()
        Me.dirExtractTo = New GARDENIA.AEPickerLabelDirectory()
        Me.lblChooseDirectory = New MELRAREN.agxLabel()
        CType(Me.txtDividerDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDividerDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dirExtractTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(12, 9)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(453, 51)
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "Choose a date to divide the transactions from the ones that you can change to the" &
    " ones the accountant can work on."
        '
        'lblHorizontalLine
        '
        Me.lblHorizontalLine.BackColor = System.Drawing.Color.Black
        Me.lblHorizontalLine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorizontalLine.Location = New System.Drawing.Point(12, 83)
        Me.lblHorizontalLine.Name = "lblHorizontalLine"
        Me.lblHorizontalLine.Size = New System.Drawing.Size(466, 1)
        Me.lblHorizontalLine.TabIndex = 10
        Me.lblHorizontalLine.Text = "Label1"
        '
        'lblVerticalLine
        '
        Me.lblVerticalLine.BackColor = System.Drawing.Color.Black
        Me.lblVerticalLine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerticalLine.Location = New System.Drawing.Point(246, 83)
        Me.lblVerticalLine.Name = "lblVerticalLine"
        Me.lblVerticalLine.Size = New System.Drawing.Size(1, 120)
        Me.lblVerticalLine.TabIndex = 11
        Me.lblVerticalLine.Text = "Label1"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.Location = New System.Drawing.Point(403, 322)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'lblDividerDate
        '
        Me.lblDividerDate.agxAutoSize = True
        Me.lblDividerDate.agxText = "Divider date:"
        Me.lblDividerDate.AutoSize = True
        Me.lblDividerDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDividerDate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDividerDate.Location = New System.Drawing.Point(198, 223)
        Me.lblDividerDate.Name = "lblDividerDate"
        Me.lblDividerDate.Size = New System.Drawing.Size(69, 13)
        Me.lblDividerDate.TabIndex = 0
        Me.lblDividerDate.Text = "Divider date:"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.Location = New System.Drawing.Point(321, 322)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        '
        'lblAfterHeader
        '
        Me.lblAfterHeader.agxText = "After dividing date"
        Me.lblAfterHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblAfterHeader.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAfterHeader.Location = New System.Drawing.Point(254, 61)
        Me.lblAfterHeader.Name = "lblAfterHeader"
        Me.lblAfterHeader.Size = New System.Drawing.Size(198, 23)
        Me.lblAfterHeader.TabIndex = 13
        Me.lblAfterHeader.Text = "After dividing date"
        '
        'lblBeforeHeader
        '
        Me.lblBeforeHeader.agxText = "Before dividing date"
        Me.lblBeforeHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblBeforeHeader.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblBeforeHeader.Location = New System.Drawing.Point(13, 63)
        Me.lblBeforeHeader.Name = "lblBeforeHeader"
        Me.lblBeforeHeader.Size = New System.Drawing.Size(136, 22)
        Me.lblBeforeHeader.TabIndex = 12
        Me.lblBeforeHeader.Text = "Before dividing date"
        '
        'lblAfterDateDetails
        '
        Me.lblAfterDateDetails.agxText = "After dividing date"
        Me.lblAfterDateDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblAfterDateDetails.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAfterDateDetails.Location = New System.Drawing.Point(254, 91)
        Me.lblAfterDateDetails.Name = "lblAfterDateDetails"
        Me.lblAfterDateDetails.Size = New System.Drawing.Size(224, 112)
        Me.lblAfterDateDetails.TabIndex = 15
        Me.lblAfterDateDetails.Text = "After dividing date"
        '
        'lblBeforeDateDetails
        '
        Me.lblBeforeDateDetails.agxText = "Before dividing date details"
        Me.lblBeforeDateDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblBeforeDateDetails.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblBeforeDateDetails.Location = New System.Drawing.Point(13, 91)
        Me.lblBeforeDateDetails.Name = "lblBeforeDateDetails"
        Me.lblBeforeDateDetails.Size = New System.Drawing.Size(225, 112)
        Me.lblBeforeDateDetails.TabIndex = 14
        Me.lblBeforeDateDetails.Text = "Before dividing date details"
        '
        'txtDividerDate
        '
        Me.txtDividerDate.AEHelpMessage = Nothing
        Me.txtDividerDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtDividerDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtDividerDate.Location = New System.Drawing.Point(198, 240)
        Me.txtDividerDate.Name = "txtDividerDate"
        Me.txtDividerDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.txtDividerDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.txtDividerDate.Size = New System.Drawing.Size(100, 20)
        Me.txtDividerDate.TabIndex = 1
        '
        'dirExtractTo
        '
        Me.dirExtractTo.AEValue = ""
        Me.dirExtractTo.Location = New System.Drawing.Point(8, 291)
        Me.dirExtractTo.Name = "dirExtractTo"
        Me.dirExtractTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dirExtractTo.Size = New System.Drawing.Size(470, 20)
        Me.dirExtractTo.TabIndex = 5022
        '
        'lblChooseDirectory
        '
        Me.lblChooseDirectory.agxText = "!!Save to:"
        Me.lblChooseDirectory.BackColor = System.Drawing.Color.Transparent
        Me.lblChooseDirectory.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChooseDirectory.Location = New System.Drawing.Point(12, 273)
        Me.lblChooseDirectory.Name = "lblChooseDirectory"
        Me.lblChooseDirectory.Size = New System.Drawing.Size(226, 22)
        Me.lblChooseDirectory.TabIndex = 5023
        Me.lblChooseDirectory.Text = "!!Save to:"
        '
        'frmGXCreateAccountantCopy
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(488, 354)
        Me.Controls.Add(Me.dirExtractTo)
        Me.Controls.Add(Me.txtDividerDate)
        Me.Controls.Add(Me.lblDividerDate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblHorizontalLine)
        Me.Controls.Add(Me.lblVerticalLine)
        Me.Controls.Add(Me.lblAfterHeader)
        Me.Controls.Add(Me.lblBeforeHeader)
        Me.Controls.Add(Me.lblAfterDateDetails)
        Me.Controls.Add(Me.lblBeforeDateDetails)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblChooseDirectory)
        Me.Name = "frmGXCreateAccountantCopy"
        Me.Text = "frmGXCreateAccountantCopy"
        CType(Me.txtDividerDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDividerDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dirExtractTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDividerDate As agxLabel
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblHorizontalLine As Label
    Friend WithEvents lblVerticalLine As Label
    Friend WithEvents lblBeforeHeader As agxLabel
    Friend WithEvents lblAfterHeader As agxLabel
    Friend WithEvents lblBeforeDateDetails As agxLabel
    Friend WithEvents lblAfterDateDetails As agxLabel
    Friend WithEvents txtDividerDate As GARDENIA.AEDateEdit
    Friend WithEvents dirExtractTo As GARDENIA.AEPickerLabelDirectory
    Friend WithEvents lblChooseDirectory As agxLabel
End Class
