<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class agxDateRangeWide
  Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.cboDateRange = New GARDENIA.AEDropDownInteger()
        Me.dtpTo = New GARDENIA.AEDateEdit()
        Me.dtpFrom = New GARDENIA.AEDateEdit()
        Me.lblToDate = New GARDENIA.AEDataLabel()
        Me.lblFromDate = New GARDENIA.AEDataLabel()
        Me.lblDateRange = New agxLabel()
        Me.lblFrom = New agxLabel()
        Me.lblTo = New agxLabel()
        CType(Me.cboDateRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboDateRange
        '
        Me.cboDateRange.Location = New System.Drawing.Point(6, 27)
        Me.cboDateRange.Name = "cboDateRange"
        Me.cboDateRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateRange.Size = New System.Drawing.Size(223, 20)
        Me.cboDateRange.TabIndex = 1
        '
        'dtpTo
        '
        Me.dtpTo.AEHelpMessage = Nothing
        Me.dtpTo.AEValue = New Date(2015, 2, 3, 0, 0, 0, 0)
        Me.dtpTo.EditValue = New Date(2015, 2, 3, 0, 0, 0, 0)
        Me.dtpTo.Location = New System.Drawing.Point(341, 27)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTo.Size = New System.Drawing.Size(100, 20)
        Me.dtpTo.TabIndex = 5
        '
        'dtpFrom
        '
        Me.dtpFrom.AEHelpMessage = Nothing
        Me.dtpFrom.AEValue = New Date(2015, 2, 3, 0, 0, 0, 0)
        Me.dtpFrom.EditValue = New Date(2015, 2, 3, 0, 0, 0, 0)
        Me.dtpFrom.Location = New System.Drawing.Point(235, 27)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtpFrom.TabIndex = 3
        '
        'lblToDate
        '
        Me.lblToDate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblToDate.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblToDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblToDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblToDate.Location = New System.Drawing.Point(341, 27)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(100, 20)
        Me.lblToDate.TabIndex = 44
        Me.lblToDate.Visible = False
        '
        'lblFromDate
        '
        Me.lblFromDate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblFromDate.Appearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.lblFromDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblFromDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFromDate.Location = New System.Drawing.Point(235, 27)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(100, 20)
        Me.lblFromDate.TabIndex = 43
        Me.lblFromDate.Visible = False
        '
        'lblDateRange
        '
        Me.lblDateRange.agxText = "!!DateRange:"
        Me.lblDateRange.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDateRange.BackColor = System.Drawing.Color.Transparent
        Me.lblDateRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateRange.Location = New System.Drawing.Point(3, 4)
        Me.lblDateRange.Name = "lblDateRange"
        Me.lblDateRange.Size = New System.Drawing.Size(226, 20)
        Me.lblDateRange.TabIndex = 0
        Me.lblDateRange.Text = "!!DateRange:"
        Me.lblDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFrom
        '
        Me.lblFrom.agxText = "!!From:"
        Me.lblFrom.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(232, 4)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(103, 20)
        Me.lblFrom.TabIndex = 2
        Me.lblFrom.Text = "!!From:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTo
        '
        Me.lblTo.agxText = "!!To:"
        Me.lblTo.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(338, 4)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(103, 20)
        Me.lblTo.TabIndex = 4
        Me.lblTo.Text = "!!To:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'agxDateRangeWide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDateRange)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.cboDateRange)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.lblFromDate)
        Me.Name = "agxDateRangeWide"
        Me.Size = New System.Drawing.Size(449, 57)
        CType(Me.cboDateRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
  Friend WithEvents cboDateRange As GARDENIA.AEDropDownInteger
  Friend WithEvents lblTo As agxLabel
  Friend WithEvents lblFrom As agxLabel
  Friend WithEvents lblDateRange As agxLabel
  Friend WithEvents dtpFrom As GARDENIA.AEDateEdit
  Friend WithEvents dtpTo As GARDENIA.AEDateEdit
  Friend WithEvents lblFromDate As GARDENIA.AEDataLabel
    Friend WithEvents lblToDate As GARDENIA.AEDataLabel
End Class
