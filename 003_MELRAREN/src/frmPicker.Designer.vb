<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPicker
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
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.grdPicker = New GARDENIA.AEPicker()
        Me.grdPickerView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnAdd = New GARDENIA.AEButton()
        Me.txtFilter = New GARDENIA.AEGridFilter()
        CType(Me.grdPicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPickerView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(341, 411)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(260, 411)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "&Ok"
        '
        'grdPicker
        '
        Me.grdPicker.Location = New System.Drawing.Point(12, 49)
        Me.grdPicker.MainView = Me.grdPickerView
        Me.grdPicker.Name = "grdPicker"
        Me.grdPicker.Size = New System.Drawing.Size(404, 343)
        Me.grdPicker.TabIndex = 1
        Me.grdPicker.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdPickerView})
        '
        'grdPickerView
        '
        Me.grdPickerView.GridControl = Me.grdPicker
        Me.grdPickerView.Name = "grdPickerView"
        '
        'btnAdd
        '
        Me.btnAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Appearance.Options.UseForeColor = True
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(13, 411)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'txtFilter
        '
        Me.txtFilter.AEValue = ""
        Me.txtFilter.EditValue = ""
        Me.txtFilter.Location = New System.Drawing.Point(12, 14)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilter.Size = New System.Drawing.Size(404, 20)
        Me.txtFilter.TabIndex = 0
        '
        'frmPicker
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(428, 446)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grdPicker)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmPicker"
        Me.Text = "frmPicker"
        CType(Me.grdPicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPickerView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents grdPicker As GARDENIA.AEPicker
    Friend WithEvents grdPickerView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAdd As GARDENIA.AEButton
    Friend WithEvents txtFilter As GARDENIA.AEGridFilter
End Class
