<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFMPro
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnNext As GARDENIA.AEButton
    Friend WithEvents btnPrevious As GARDENIA.AEButton
    Friend WithEvents agxFlxMain As MELRAREN.agxFlexGrid
    Friend WithEvents chkShowAll As GARDENIA.AECheckEdit
    Friend WithEvents lblStep3 As System.Windows.Forms.Label
    Friend WithEvents lblStep2 As System.Windows.Forms.Label
    Friend WithEvents lblStep1 As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblFMProFile As System.Windows.Forms.Label
    Friend WithEvents tabGrid As System.Windows.Forms.TabPage
    Friend WithEvents tabCriteria As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents lblDateFilter As System.Windows.Forms.Label
    Friend WithEvents lblTransactionType As System.Windows.Forms.Label
    Friend WithEvents chkHarvests As GARDENIA.AECheckEdit
    Friend WithEvents chkSales As GARDENIA.AECheckEdit
    Friend WithEvents chkAdjustments As GARDENIA.AECheckEdit
    Friend WithEvents imgGraphics As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFMPro))
        Me.btnClose = New GARDENIA.AEButton()
        Me.imgGraphics = New System.Windows.Forms.ImageList(Me.components)
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.lblTransactionType = New System.Windows.Forms.Label()
        Me.lblDateFilter = New System.Windows.Forms.Label()
        Me.chkAdjustments = New GARDENIA.AECheckEdit()
        Me.chkSales = New GARDENIA.AECheckEdit()
        Me.chkHarvests = New GARDENIA.AECheckEdit()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabCriteria = New System.Windows.Forms.TabPage()
        Me.filImport = New GARDENIA.AEPickerLabelFile()
        Me.txtEndDate = New GARDENIA.AEDateEdit()
        Me.txtStartDate = New GARDENIA.AEDateEdit()
        Me.lblStep2 = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.lblFMProFile = New System.Windows.Forms.Label()
        Me.tabGrid = New System.Windows.Forms.TabPage()
        Me.agxFlxMain = New MELRAREN.agxFlexGrid()
        Me.chkShowAll = New GARDENIA.AECheckEdit()
        Me.lblStep3 = New System.Windows.Forms.Label()
        Me.btnNext = New GARDENIA.AEButton()
        Me.btnPrevious = New GARDENIA.AEButton()
        CType(Me.chkAdjustments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSales.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHarvests.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabCriteria.SuspendLayout()
        CType(Me.filImport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGrid.SuspendLayout()
        CType(Me.agxFlxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(669, 375)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 302
        Me.btnClose.Text = "&Close"
        '
        'imgGraphics
        '
        Me.imgGraphics.ImageStream = CType(resources.GetObject("imgGraphics.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgGraphics.TransparentColor = System.Drawing.Color.Transparent
        Me.imgGraphics.Images.SetKeyName(0, "")
        Me.imgGraphics.Images.SetKeyName(1, "")
        Me.imgGraphics.Images.SetKeyName(2, "")
        '
        'lblEndDate
        '
        Me.lblEndDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndDate.Location = New System.Drawing.Point(192, 232)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(108, 24)
        Me.lblEndDate.TabIndex = 24
        Me.lblEndDate.Text = "End date:"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartDate
        '
        Me.lblStartDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDate.Location = New System.Drawing.Point(192, 204)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(108, 24)
        Me.lblStartDate.TabIndex = 23
        Me.lblStartDate.Text = "Start date:"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTransactionType
        '
        Me.lblTransactionType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransactionType.Location = New System.Drawing.Point(36, 178)
        Me.lblTransactionType.Name = "lblTransactionType"
        Me.lblTransactionType.Size = New System.Drawing.Size(140, 16)
        Me.lblTransactionType.TabIndex = 22
        Me.lblTransactionType.Text = "Transaction Type"
        Me.lblTransactionType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateFilter
        '
        Me.lblDateFilter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateFilter.Location = New System.Drawing.Point(192, 178)
        Me.lblDateFilter.Name = "lblDateFilter"
        Me.lblDateFilter.Size = New System.Drawing.Size(140, 16)
        Me.lblDateFilter.TabIndex = 21
        Me.lblDateFilter.Text = "Date Filter"
        Me.lblDateFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAdjustments
        '
        Me.chkAdjustments.EnterMoveNextControl = True
        Me.chkAdjustments.Location = New System.Drawing.Point(40, 258)
        Me.chkAdjustments.Name = "chkAdjustments"
        Me.chkAdjustments.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAdjustments.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdjustments.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkAdjustments.Properties.Appearance.Options.UseBackColor = True
        Me.chkAdjustments.Properties.Appearance.Options.UseFont = True
        Me.chkAdjustments.Properties.Appearance.Options.UseForeColor = True
        Me.chkAdjustments.Properties.Appearance.Options.UseTextOptions = True
        Me.chkAdjustments.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkAdjustments.Properties.AutoWidth = True
        Me.chkAdjustments.Properties.Caption = "Adjustments"
        Me.chkAdjustments.Properties.FullFocusRect = True
        Me.chkAdjustments.Size = New System.Drawing.Size(91, 19)
        Me.chkAdjustments.TabIndex = 3
        '
        'chkSales
        '
        Me.chkSales.EnterMoveNextControl = True
        Me.chkSales.Location = New System.Drawing.Point(40, 230)
        Me.chkSales.Name = "chkSales"
        Me.chkSales.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkSales.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSales.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkSales.Properties.Appearance.Options.UseBackColor = True
        Me.chkSales.Properties.Appearance.Options.UseFont = True
        Me.chkSales.Properties.Appearance.Options.UseForeColor = True
        Me.chkSales.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSales.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkSales.Properties.AutoWidth = True
        Me.chkSales.Properties.Caption = "Sales"
        Me.chkSales.Properties.FullFocusRect = True
        Me.chkSales.Size = New System.Drawing.Size(54, 19)
        Me.chkSales.TabIndex = 2
        '
        'chkHarvests
        '
        Me.chkHarvests.EnterMoveNextControl = True
        Me.chkHarvests.Location = New System.Drawing.Point(40, 202)
        Me.chkHarvests.Name = "chkHarvests"
        Me.chkHarvests.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkHarvests.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHarvests.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkHarvests.Properties.Appearance.Options.UseBackColor = True
        Me.chkHarvests.Properties.Appearance.Options.UseFont = True
        Me.chkHarvests.Properties.Appearance.Options.UseForeColor = True
        Me.chkHarvests.Properties.Appearance.Options.UseTextOptions = True
        Me.chkHarvests.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkHarvests.Properties.AutoWidth = True
        Me.chkHarvests.Properties.Caption = "Harvests"
        Me.chkHarvests.Properties.FullFocusRect = True
        Me.chkHarvests.Size = New System.Drawing.Size(71, 19)
        Me.chkHarvests.TabIndex = 1
        '
        'tabMain
        '
        Me.tabMain.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabMain.Controls.Add(Me.tabCriteria)
        Me.tabMain.Controls.Add(Me.tabGrid)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Location = New System.Drawing.Point(-4, -26)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(760, 388)
        Me.tabMain.TabIndex = 16
        '
        'tabCriteria
        '
        Me.tabCriteria.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabCriteria.Controls.Add(Me.filImport)
        Me.tabCriteria.Controls.Add(Me.txtEndDate)
        Me.tabCriteria.Controls.Add(Me.txtStartDate)
        Me.tabCriteria.Controls.Add(Me.lblStep2)
        Me.tabCriteria.Controls.Add(Me.lblStep1)
        Me.tabCriteria.Controls.Add(Me.lblFMProFile)
        Me.tabCriteria.Controls.Add(Me.lblEndDate)
        Me.tabCriteria.Controls.Add(Me.lblStartDate)
        Me.tabCriteria.Controls.Add(Me.lblTransactionType)
        Me.tabCriteria.Controls.Add(Me.lblDateFilter)
        Me.tabCriteria.Controls.Add(Me.chkHarvests)
        Me.tabCriteria.Controls.Add(Me.chkAdjustments)
        Me.tabCriteria.Controls.Add(Me.chkSales)
        Me.tabCriteria.Location = New System.Drawing.Point(4, 26)
        Me.tabCriteria.Name = "tabCriteria"
        Me.tabCriteria.Size = New System.Drawing.Size(752, 358)
        Me.tabCriteria.TabIndex = 0
        Me.tabCriteria.Text = "Criteria"
        '
        'filImport
        '
        Me.filImport.AEInError = False
        Me.filImport.AEValue = ""
        Me.filImport.Location = New System.Drawing.Point(39, 81)
        Me.filImport.Name = "filImport"
        Me.filImport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filImport.Size = New System.Drawing.Size(459, 20)
        Me.filImport.TabIndex = 1
        '
        'txtEndDate
        '
        Me.txtEndDate.AEHelpMessage = Nothing
        Me.txtEndDate.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtEndDate.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtEndDate.Location = New System.Drawing.Point(306, 234)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.txtEndDate.TabIndex = 5
        '
        'txtStartDate
        '
        Me.txtStartDate.AEHelpMessage = Nothing
        Me.txtStartDate.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtStartDate.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtStartDate.Location = New System.Drawing.Point(306, 206)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Size = New System.Drawing.Size(100, 20)
        Me.txtStartDate.TabIndex = 4
        '
        'lblStep2
        '
        Me.lblStep2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep2.Location = New System.Drawing.Point(20, 133)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(717, 30)
        Me.lblStep2.TabIndex = 29
        Me.lblStep2.Text = "2.  Choose the type of Field Manager PRO transactions to import and the range of " & _
    "dates to import from. "
        Me.lblStep2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep1
        '
        Me.lblStep1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep1.Location = New System.Drawing.Point(18, 21)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(700, 16)
        Me.lblStep1.TabIndex = 28
        Me.lblStep1.Text = "1.  Choose the Field Manager PRO data file containing the records you wish to imp" & _
    "ort."
        Me.lblStep1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFMProFile
        '
        Me.lblFMProFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFMProFile.Location = New System.Drawing.Point(36, 51)
        Me.lblFMProFile.Name = "lblFMProFile"
        Me.lblFMProFile.Size = New System.Drawing.Size(508, 16)
        Me.lblFMProFile.TabIndex = 27
        Me.lblFMProFile.Text = "Field Manager PRO Data File"
        Me.lblFMProFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabGrid
        '
        Me.tabGrid.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabGrid.Controls.Add(Me.agxFlxMain)
        Me.tabGrid.Controls.Add(Me.chkShowAll)
        Me.tabGrid.Controls.Add(Me.lblStep3)
        Me.tabGrid.Location = New System.Drawing.Point(4, 26)
        Me.tabGrid.Name = "tabGrid"
        Me.tabGrid.Size = New System.Drawing.Size(752, 358)
        Me.tabGrid.TabIndex = 1
        Me.tabGrid.Text = "Records"
        '
        'agxFlxMain
        '
        Me.agxFlxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.agxFlxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.agxFlxMain.ColumnInfo = "10,1,0,0,0,105,Columns:"
        Me.agxFlxMain.Location = New System.Drawing.Point(3, 92)
        Me.agxFlxMain.Name = "agxFlxMain"
        Me.agxFlxMain.Rows.DefaultSize = 21
        Me.agxFlxMain.Size = New System.Drawing.Size(746, 264)
        Me.agxFlxMain.StyleInfo = resources.GetString("agxFlxMain.StyleInfo")
        Me.agxFlxMain.TabIndex = 33
        '
        'chkShowAll
        '
        Me.chkShowAll.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Left
        Me.chkShowAll.EnterMoveNextControl = True
        Me.chkShowAll.Location = New System.Drawing.Point(619, 13)
        Me.chkShowAll.Name = "chkShowAll"
        Me.chkShowAll.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkShowAll.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkShowAll.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowAll.Properties.Appearance.Options.UseBackColor = True
        Me.chkShowAll.Properties.Appearance.Options.UseFont = True
        Me.chkShowAll.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowAll.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowAll.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowAll.Properties.Caption = "Show previously imported items"
        Me.chkShowAll.Properties.FullFocusRect = True
        Me.chkShowAll.Size = New System.Drawing.Size(128, 30)
        Me.chkShowAll.TabIndex = 32
        Me.chkShowAll.TabStop = False
        '
        'lblStep3
        '
        Me.lblStep3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep3.Location = New System.Drawing.Point(11, 14)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(584, 69)
        Me.lblStep3.TabIndex = 31
        Me.lblStep3.Text = "3. Click the Import link on each record you want to import.  For each Field Manag" & _
    "er PRO record you'll need to supply some additional details for TorvaVex Analyst" & _
    " to complete the transaction."
        '
        'btnNext
        '
        Me.btnNext.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Appearance.Options.UseForeColor = True
        Me.btnNext.Location = New System.Drawing.Point(588, 375)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 301
        Me.btnNext.Text = "&Next"
        '
        'btnPrevious
        '
        Me.btnPrevious.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrevious.Appearance.Options.UseForeColor = True
        Me.btnPrevious.Location = New System.Drawing.Point(507, 375)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(75, 23)
        Me.btnPrevious.TabIndex = 300
        Me.btnPrevious.Text = "&Back"
        '
        'frmFMPro
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(752, 406)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmFMPro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Field Manager PRO Import Wizard"
        CType(Me.chkAdjustments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSales.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHarvests.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabCriteria.ResumeLayout(False)
        CType(Me.filImport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGrid.ResumeLayout(False)
        CType(Me.agxFlxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtEndDate As GARDENIA.AEDateEdit
    Friend WithEvents txtStartDate As GARDENIA.AEDateEdit
    Friend WithEvents filImport As GARDENIA.AEPickerLabelFile
End Class
