<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailContactsWizard
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnFinish As GARDENIA.AEButton
    Friend WithEvents btnNext As GARDENIA.AEButton
    Friend WithEvents btnBack As GARDENIA.AEButton
    Friend WithEvents btnCustomerGridSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblContactHeader As agxSectionHeaderLabel
    Friend WithEvents lblDuplicateHeader As agxSectionHeaderLabel
    Friend WithEvents flxContacts As agxFlexGrid
    Friend WithEvents flxDuplicates As agxFlexGrid
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tbpContacts As System.Windows.Forms.TabPage
    Friend WithEvents lblContactsTitle As System.Windows.Forms.Label
    Friend WithEvents lblAgExpert As System.Windows.Forms.Label
    Friend WithEvents linBottom As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmailContactsWizard))
        Me.linBottom = New System.Windows.Forms.Label()
        Me.lblAgExpert = New System.Windows.Forms.Label()
        Me.btnFinish = New GARDENIA.AEButton()
        Me.btnNext = New GARDENIA.AEButton()
        Me.btnBack = New GARDENIA.AEButton()
        Me.btnCustomerGridSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblContactsTitle = New System.Windows.Forms.Label()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpSelect = New System.Windows.Forms.TabPage()
        Me.lblCustomers = New System.Windows.Forms.Label()
        Me.filImportCustomers = New GARDENIA.AEPickerLabelFile()
        Me.lblItemsTitle = New System.Windows.Forms.Label()
        Me.tbpContacts = New System.Windows.Forms.TabPage()
        Me.flxDuplicates = New agxFlexGrid()
        Me.flxContacts = New agxFlexGrid()
        Me.lblContactHeader = New agxSectionHeaderLabel()
        Me.lblDuplicateHeader = New agxSectionHeaderLabel()
        Me.tabMain.SuspendLayout()
        Me.tbpSelect.SuspendLayout()
        CType(Me.filImportCustomers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpContacts.SuspendLayout()
        CType(Me.flxDuplicates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'linBottom
        '
        Me.linBottom.BackColor = System.Drawing.Color.LightGray
        Me.linBottom.Location = New System.Drawing.Point(0, 399)
        Me.linBottom.Name = "linBottom"
        Me.linBottom.Size = New System.Drawing.Size(700, 4)
        Me.linBottom.TabIndex = 2
        '
        'lblAgExpert
        '
        Me.lblAgExpert.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAgExpert.Location = New System.Drawing.Point(9, 409)
        Me.lblAgExpert.Name = "lblAgExpert"
        Me.lblAgExpert.Size = New System.Drawing.Size(590, 45)
        Me.lblAgExpert.TabIndex = 4
        Me.lblAgExpert.Text = "If you have any questions about getting set up, call Contoso Help Desk at 1" & _
    "-555-010-0199."
        '
        'btnFinish
        '
        Me.btnFinish.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnFinish.Appearance.Options.UseForeColor = True
        Me.btnFinish.Location = New System.Drawing.Point(525, 459)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 5
        Me.btnFinish.Text = "&Finish"
        '
        'btnNext
        '
        Me.btnNext.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Appearance.Options.UseForeColor = True
        Me.btnNext.Location = New System.Drawing.Point(525, 459)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Text = "&Next"
        '
        'btnBack
        '
        Me.btnBack.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBack.Appearance.Options.UseForeColor = True
        Me.btnBack.Location = New System.Drawing.Point(444, 459)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "&Back"
        '
        'btnCustomerGridSelectAll
        '
        Me.btnCustomerGridSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCustomerGridSelectAll.Appearance.Options.UseForeColor = True
        Me.btnCustomerGridSelectAll.Image = CType(My.Resources.Resources.imgCheck, System.Drawing.Image)
        Me.btnCustomerGridSelectAll.Location = New System.Drawing.Point(13, 57)
        Me.btnCustomerGridSelectAll.Name = "btnCustomerGridSelectAll"
        Me.btnCustomerGridSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnCustomerGridSelectAll.TabIndex = 31
        Me.btnCustomerGridSelectAll.Text = "&All   "
        '
        'lblContactsTitle
        '
        Me.lblContactsTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblContactsTitle.Name = "lblContactsTitle"
        Me.lblContactsTitle.Size = New System.Drawing.Size(591, 38)
        Me.lblContactsTitle.TabIndex = 0
        Me.lblContactsTitle.Text = "Contacts Title"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpSelect)
        Me.tabMain.Controls.Add(Me.tbpContacts)
        Me.tabMain.Location = New System.Drawing.Point(-6, -21)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(620, 425)
        Me.tabMain.TabIndex = 11
        '
        'tbpSelect
        '
        Me.tbpSelect.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpSelect.Controls.Add(Me.lblCustomers)
        Me.tbpSelect.Controls.Add(Me.filImportCustomers)
        Me.tbpSelect.Controls.Add(Me.lblItemsTitle)
        Me.tbpSelect.Location = New System.Drawing.Point(4, 22)
        Me.tbpSelect.Name = "tbpSelect"
        Me.tbpSelect.Size = New System.Drawing.Size(612, 399)
        Me.tbpSelect.TabIndex = 0
        Me.tbpSelect.Text = "tbpSelect"
        '
        'lblCustomers
        '
        Me.lblCustomers.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCustomers.Location = New System.Drawing.Point(46, 173)
        Me.lblCustomers.Name = "lblCustomers"
        Me.lblCustomers.Size = New System.Drawing.Size(131, 15)
        Me.lblCustomers.TabIndex = 10
        Me.lblCustomers.Text = "Contacts import file:"
        Me.lblCustomers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'filImportCustomers
        '
        Me.filImportCustomers.AEInError = False
        Me.filImportCustomers.AEValue = ""
        Me.filImportCustomers.Location = New System.Drawing.Point(183, 171)
        Me.filImportCustomers.Name = "filImportCustomers"
        Me.filImportCustomers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filImportCustomers.Size = New System.Drawing.Size(351, 20)
        Me.filImportCustomers.TabIndex = 7
        '
        'lblItemsTitle
        '
        Me.lblItemsTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsTitle.Location = New System.Drawing.Point(14, 19)
        Me.lblItemsTitle.Name = "lblItemsTitle"
        Me.lblItemsTitle.Size = New System.Drawing.Size(583, 97)
        Me.lblItemsTitle.TabIndex = 0
        Me.lblItemsTitle.Text = "Choose Items Title"
        '
        'tbpContacts
        '
        Me.tbpContacts.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpContacts.Controls.Add(Me.flxDuplicates)
        Me.tbpContacts.Controls.Add(Me.flxContacts)
        Me.tbpContacts.Controls.Add(Me.btnCustomerGridSelectAll)
        Me.tbpContacts.Controls.Add(Me.lblContactsTitle)
        Me.tbpContacts.Controls.Add(Me.lblContactHeader)
        Me.tbpContacts.Controls.Add(Me.lblDuplicateHeader)
        Me.tbpContacts.Location = New System.Drawing.Point(4, 22)
        Me.tbpContacts.Name = "tbpContacts"
        Me.tbpContacts.Size = New System.Drawing.Size(612, 399)
        Me.tbpContacts.TabIndex = 1
        Me.tbpContacts.Text = "tbpCustomers"
        '
        'flxDuplicates
        '
        Me.flxDuplicates.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxDuplicates.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxDuplicates.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxDuplicates.Location = New System.Drawing.Point(10, 277)
        Me.flxDuplicates.Name = "flxDuplicates"
        Me.flxDuplicates.Rows.DefaultSize = 20
        Me.flxDuplicates.Size = New System.Drawing.Size(592, 110)
        Me.flxDuplicates.StyleInfo = resources.GetString("flxDuplicates.StyleInfo")
        Me.flxDuplicates.TabIndex = 37
        '
        'flxContacts
        '
        Me.flxContacts.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxContacts.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxContacts.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxContacts.Location = New System.Drawing.Point(10, 79)
        Me.flxContacts.Name = "flxContacts"
        Me.flxContacts.Rows.DefaultSize = 20
        Me.flxContacts.Size = New System.Drawing.Size(592, 160)
        Me.flxContacts.StyleInfo = resources.GetString("flxContacts.StyleInfo")
        Me.flxContacts.TabIndex = 36
        '
        'lblContactHeader
        '
        Me.lblContactHeader.agxText = "Contacts"
        Me.lblContactHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblContactHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblContactHeader.Location = New System.Drawing.Point(10, 55)
        Me.lblContactHeader.Name = "lblContactHeader"
        Me.lblContactHeader.Size = New System.Drawing.Size(592, 24)
        Me.lblContactHeader.TabIndex = 33
        Me.lblContactHeader.Text = "Contacts"
        Me.lblContactHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDuplicateHeader
        '
        Me.lblDuplicateHeader.agxText = "Duplicate Contacts"
        Me.lblDuplicateHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDuplicateHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblDuplicateHeader.Location = New System.Drawing.Point(10, 253)
        Me.lblDuplicateHeader.Name = "lblDuplicateHeader"
        Me.lblDuplicateHeader.Size = New System.Drawing.Size(592, 24)
        Me.lblDuplicateHeader.TabIndex = 34
        Me.lblDuplicateHeader.Text = "Duplicate Contacts"
        Me.lblDuplicateHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEmailContactsWizard
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(607, 489)
        Me.Controls.Add(Me.linBottom)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.lblAgExpert)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmEmailContactsWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Email Contacts"
        Me.tabMain.ResumeLayout(False)
        Me.tbpSelect.ResumeLayout(False)
        CType(Me.filImportCustomers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpContacts.ResumeLayout(False)
        CType(Me.flxDuplicates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbpSelect As System.Windows.Forms.TabPage
    Friend WithEvents lblCustomers As System.Windows.Forms.Label
    Friend WithEvents filImportCustomers As GARDENIA.AEPickerLabelFile
    Friend WithEvents lblItemsTitle As System.Windows.Forms.Label
End Class
