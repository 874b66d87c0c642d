<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTransactionRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ctxtReference As agxTextBox
    Friend WithEvents ctlDateRange As agxDateRange
    Friend WithEvents ctxtAuditNumberMax As agxTextBoxNumeric
    Friend WithEvents ctxtAuditNumberMin As agxTextBoxNumeric
    Friend WithEvents lblTransNoInfo As System.Windows.Forms.Label
    Friend WithEvents chkAuditNumber As GARDENIA.AECheckEdit
    Friend WithEvents lblDocNoInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblDateInfo As System.Windows.Forms.Label
    Friend WithEvents chkSession As GARDENIA.AECheckEdit
    Friend WithEvents chkReference As GARDENIA.AECheckEdit
    Friend WithEvents chkDate As GARDENIA.AECheckEdit
    Friend WithEvents chkSortByDate As GARDENIA.AECheckEdit
    Friend WithEvents grpFilters As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransactionRptDlg))
        Me.grpFilters = New System.Windows.Forms.GroupBox()
        Me.ctlDateRange = New agxDateRange()
        Me.lblTransNoInfo = New System.Windows.Forms.Label()
        Me.chkAuditNumber = New GARDENIA.AECheckEdit()
        Me.lblDocNoInfo1 = New System.Windows.Forms.Label()
        Me.lblDateInfo = New System.Windows.Forms.Label()
        Me.chkSession = New GARDENIA.AECheckEdit()
        Me.chkReference = New GARDENIA.AECheckEdit()
        Me.chkDate = New GARDENIA.AECheckEdit()
        Me.chkSortByDate = New GARDENIA.AECheckEdit()
        Me.ctxtReference = New agxTextBox()
        Me.ctxtAuditNumberMin = New agxTextBoxNumeric()
        Me.ctxtAuditNumberMax = New agxTextBoxNumeric()
        Me.grpFilters.SuspendLayout()
        CType(Me.chkAuditNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSession.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSortByDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAuditNumberMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAuditNumberMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFilters
        '
        Me.grpFilters.Controls.Add(Me.ctlDateRange)
        Me.grpFilters.Controls.Add(Me.lblTransNoInfo)
        Me.grpFilters.Controls.Add(Me.chkAuditNumber)
        Me.grpFilters.Controls.Add(Me.lblDocNoInfo1)
        Me.grpFilters.Controls.Add(Me.lblDateInfo)
        Me.grpFilters.Controls.Add(Me.chkSession)
        Me.grpFilters.Controls.Add(Me.chkReference)
        Me.grpFilters.Controls.Add(Me.chkDate)
        Me.grpFilters.Controls.Add(Me.chkSortByDate)
        Me.grpFilters.Controls.Add(Me.ctxtReference)
        Me.grpFilters.Controls.Add(Me.ctxtAuditNumberMin)
        Me.grpFilters.Controls.Add(Me.ctxtAuditNumberMax)
        Me.grpFilters.Location = New System.Drawing.Point(8, 8)
        Me.grpFilters.Name = "grpFilters"
        Me.grpFilters.Size = New System.Drawing.Size(477, 344)
        Me.grpFilters.TabIndex = 0
        Me.grpFilters.TabStop = False
        Me.grpFilters.Text = "Options"
        '
        'ctlDateRange
        '
        Me.ctlDateRange.Location = New System.Drawing.Point(163, 19)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(308, 53)
        Me.ctlDateRange.TabIndex = 1
        '
        'lblTransNoInfo
        '
        Me.lblTransNoInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransNoInfo.Location = New System.Drawing.Point(32, 212)
        Me.lblTransNoInfo.Name = "lblTransNoInfo"
        Me.lblTransNoInfo.Size = New System.Drawing.Size(296, 35)
        Me.lblTransNoInfo.TabIndex = 17
        Me.lblTransNoInfo.Text = "Enter the minimum and maximum audit #."
        '
        'chkAuditNumber
        '
        Me.chkAuditNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAuditNumber.Location = New System.Drawing.Point(16, 188)
        Me.chkAuditNumber.Name = "chkAuditNumber"
        Me.chkAuditNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.chkAuditNumber.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkAuditNumber.Properties.AutoWidth = True
        Me.chkAuditNumber.Properties.Caption = "Audit #"
        Me.chkAuditNumber.Properties.FullFocusRect = True
        Me.chkAuditNumber.Size = New System.Drawing.Size(58, 19)
        Me.chkAuditNumber.TabIndex = 4
        '
        'lblDocNoInfo1
        '
        Me.lblDocNoInfo1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDocNoInfo1.Location = New System.Drawing.Point(32, 105)
        Me.lblDocNoInfo1.Name = "lblDocNoInfo1"
        Me.lblDocNoInfo1.Size = New System.Drawing.Size(312, 80)
        Me.lblDocNoInfo1.TabIndex = 12
        Me.lblDocNoInfo1.Text = "Enter a transaction reference pattern.  Use '*' to match any number of characters" &
    " and '?' to match a single character."
        '
        'lblDateInfo
        '
        Me.lblDateInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateInfo.Location = New System.Drawing.Point(32, 45)
        Me.lblDateInfo.Name = "lblDateInfo"
        Me.lblDateInfo.Size = New System.Drawing.Size(134, 35)
        Me.lblDateInfo.TabIndex = 11
        Me.lblDateInfo.Text = "Select the date range."
        '
        'chkSession
        '
        Me.chkSession.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSession.Location = New System.Drawing.Point(16, 252)
        Me.chkSession.Name = "chkSession"
        Me.chkSession.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSession.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkSession.Properties.AutoWidth = True
        Me.chkSession.Properties.Caption = "Only include transactions entered in this session"
        Me.chkSession.Properties.FullFocusRect = True
        Me.chkSession.Size = New System.Drawing.Size(252, 19)
        Me.chkSession.TabIndex = 7
        '
        'chkReference
        '
        Me.chkReference.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkReference.Location = New System.Drawing.Point(16, 83)
        Me.chkReference.Name = "chkReference"
        Me.chkReference.Properties.Appearance.Options.UseTextOptions = True
        Me.chkReference.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkReference.Properties.AutoWidth = True
        Me.chkReference.Properties.Caption = "Reference"
        Me.chkReference.Properties.FullFocusRect = True
        Me.chkReference.Size = New System.Drawing.Size(72, 19)
        Me.chkReference.TabIndex = 2
        '
        'chkDate
        '
        Me.chkDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkDate.Location = New System.Drawing.Point(16, 22)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDate.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkDate.Properties.AutoWidth = True
        Me.chkDate.Properties.Caption = "Date"
        Me.chkDate.Properties.FullFocusRect = True
        Me.chkDate.Size = New System.Drawing.Size(45, 19)
        Me.chkDate.TabIndex = 0
        '
        'chkSortByDate
        '
        Me.chkSortByDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSortByDate.Location = New System.Drawing.Point(16, 284)
        Me.chkSortByDate.Name = "chkSortByDate"
        Me.chkSortByDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSortByDate.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkSortByDate.Properties.AutoWidth = True
        Me.chkSortByDate.Properties.Caption = "Sort by transaction date"
        Me.chkSortByDate.Properties.FullFocusRect = True
        Me.chkSortByDate.Size = New System.Drawing.Size(139, 19)
        Me.chkSortByDate.TabIndex = 8
        '
        'ctxtReference
        '
        Me.ctxtReference.agxMaxLength = 32767
        Me.ctxtReference.AutoSize = False
        Me.ctxtReference.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtReference.Location = New System.Drawing.Point(346, 89)
        Me.ctxtReference.Name = "ctxtReference"
        Me.ctxtReference.Size = New System.Drawing.Size(120, 20)
        Me.ctxtReference.TabIndex = 3
        Me.ctxtReference.Tag = Nothing
        Me.ctxtReference.TextDetached = True
        '
        'ctxtAuditNumberMin
        '
        Me.ctxtAuditNumberMin.agxText = "ctxtAuditNumberMin"
        Me.ctxtAuditNumberMin.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAuditNumberMin.AutoSize = False
        Me.ctxtAuditNumberMin.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtAuditNumberMin.Location = New System.Drawing.Point(370, 192)
        Me.ctxtAuditNumberMin.Name = "ctxtAuditNumberMin"
        Me.ctxtAuditNumberMin.Size = New System.Drawing.Size(96, 20)
        Me.ctxtAuditNumberMin.TabIndex = 5
        Me.ctxtAuditNumberMin.Tag = Nothing
        Me.ctxtAuditNumberMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtAuditNumberMin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAuditNumberMin.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'ctxtAuditNumberMax
        '
        Me.ctxtAuditNumberMax.agxText = "ctxtAuditNumberMax"
        Me.ctxtAuditNumberMax.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAuditNumberMax.AutoSize = False
        Me.ctxtAuditNumberMax.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtAuditNumberMax.Location = New System.Drawing.Point(370, 216)
        Me.ctxtAuditNumberMax.Name = "ctxtAuditNumberMax"
        Me.ctxtAuditNumberMax.Size = New System.Drawing.Size(96, 20)
        Me.ctxtAuditNumberMax.TabIndex = 6
        Me.ctxtAuditNumberMax.Tag = Nothing
        Me.ctxtAuditNumberMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtAuditNumberMax.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAuditNumberMax.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'frmTransactionRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(491, 359)
        Me.Controls.Add(Me.grpFilters)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTransactionRptDlg"
        Me.Text = "Transaction Report Setup"
        Me.grpFilters.ResumeLayout(False)
        Me.grpFilters.PerformLayout()
        CType(Me.chkAuditNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSession.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSortByDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAuditNumberMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAuditNumberMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
