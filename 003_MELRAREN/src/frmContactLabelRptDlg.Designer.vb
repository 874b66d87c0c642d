<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmContactLabelRptDlg
    Inherits agxReportForm

    Friend WithEvents btnAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblHeader As agxSectionHeaderLabel
    Friend WithEvents flxCards As agxFlexGrid
    Friend WithEvents btnStartingLabelPosition As GARDENIA.AEButton
    Friend WithEvents grpLabelFormat As agxGroupBox
    Friend WithEvents grpType As agxGroupBox
    Friend WithEvents lblActivity As agxLabel
    Friend WithEvents cboContactFilter As GARDENIA.AEDropDownInteger
    Friend WithEvents AgxPanel1 As System.Windows.Forms.Panel
    Friend WithEvents ctxtNumberCopies As agxTextBoxNumeric
    Friend WithEvents optListing As System.Windows.Forms.RadioButton
    Friend WithEvents lblNumberLabels As System.Windows.Forms.Label
    Friend WithEvents lblCurrentLabelPosition As System.Windows.Forms.Label
    Friend WithEvents optAvery8162 As System.Windows.Forms.RadioButton
    Friend WithEvents optAvery8161 As System.Windows.Forms.RadioButton
    Friend WithEvents optAvery8160 As System.Windows.Forms.RadioButton

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContactLabelRptDlg))
        Me.lblNumberLabels = New System.Windows.Forms.Label()
        Me.btnAll = New GARDENIA.AEButtonWithIconAndText()
        Me.btnStartingLabelPosition = New GARDENIA.AEButton()
        Me.lblCurrentLabelPosition = New System.Windows.Forms.Label()
        Me.grpType = New agxGroupBox()
        Me.cboContactFilter = New GARDENIA.AEDropDownInteger()
        Me.lblActivity = New agxLabel()
        Me.grpLabelFormat = New agxGroupBox()
        Me.optAvery8160 = New System.Windows.Forms.RadioButton()
        Me.optAvery8161 = New System.Windows.Forms.RadioButton()
        Me.optListing = New System.Windows.Forms.RadioButton()
        Me.optAvery8162 = New System.Windows.Forms.RadioButton()
        Me.lblHeader = New agxSectionHeaderLabel()
        Me.flxCards = New agxFlexGrid()
        Me.ctxtNumberCopies = New agxTextBoxNumeric()
        Me.AgxPanel1 = New System.Windows.Forms.Panel()
        Me.grpType.SuspendLayout()
        CType(Me.cboContactFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLabelFormat.SuspendLayout()
        CType(Me.flxCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNumberCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AgxPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNumberLabels
        '
        Me.lblNumberLabels.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNumberLabels.Location = New System.Drawing.Point(10, 250)
        Me.lblNumberLabels.Name = "lblNumberLabels"
        Me.lblNumberLabels.Size = New System.Drawing.Size(288, 15)
        Me.lblNumberLabels.TabIndex = 6
        Me.lblNumberLabels.Text = "Number of labels to print for each customer:"
        '
        'btnAll
        '
        Me.btnAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Appearance.Options.UseForeColor = True
        Me.btnAll.Image = My.Resources.imgCheck
        Me.btnAll.Location = New System.Drawing.Point(2, 2)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(50, 21)
        Me.btnAll.TabIndex = 4
        Me.btnAll.Text = "&All   "
        '
        'btnStartingLabelPosition
        '
        Me.btnStartingLabelPosition.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnStartingLabelPosition.Appearance.Options.UseForeColor = True
        Me.btnStartingLabelPosition.Location = New System.Drawing.Point(12, 395)
        Me.btnStartingLabelPosition.Name = "btnStartingLabelPosition"
        Me.btnStartingLabelPosition.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnStartingLabelPosition.Size = New System.Drawing.Size(171, 23)
        Me.btnStartingLabelPosition.TabIndex = 13
        Me.btnStartingLabelPosition.Text = "Starting Label &Position..."
        '
        'lblCurrentLabelPosition
        '
        Me.lblCurrentLabelPosition.Location = New System.Drawing.Point(189, 394)
        Me.lblCurrentLabelPosition.Name = "lblCurrentLabelPosition"
        Me.lblCurrentLabelPosition.Size = New System.Drawing.Size(257, 24)
        Me.lblCurrentLabelPosition.TabIndex = 14
        Me.lblCurrentLabelPosition.Text = "Current position: |PARAM|"
        Me.lblCurrentLabelPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpType
        '
        Me.grpType.agxText = "!!Contact Types"
        Me.grpType.Controls.Add(Me.cboContactFilter)
        Me.grpType.Controls.Add(Me.lblActivity)
        Me.grpType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpType.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpType.Location = New System.Drawing.Point(12, 9)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(175, 233)
        Me.grpType.TabIndex = 1
        Me.grpType.TabStop = False
        Me.grpType.Text = "!!Contact Types"
        '
        'cboContactFilter
        '
        Me.cboContactFilter.Location = New System.Drawing.Point(6, 40)
        Me.cboContactFilter.Name = "cboContactFilter"
        Me.cboContactFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboContactFilter.Size = New System.Drawing.Size(163, 20)
        Me.cboContactFilter.TabIndex = 3
        '
        'lblActivity
        '
        Me.lblActivity.agxAutoSize = True
        Me.lblActivity.agxText = "!!Filter by:"
        Me.lblActivity.AutoSize = True
        Me.lblActivity.BackColor = System.Drawing.Color.Transparent
        Me.lblActivity.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblActivity.Location = New System.Drawing.Point(6, 24)
        Me.lblActivity.Name = "lblActivity"
        Me.lblActivity.Size = New System.Drawing.Size(58, 13)
        Me.lblActivity.TabIndex = 2
        Me.lblActivity.Text = "!!Filter by:"
        '
        'grpLabelFormat
        '
        Me.grpLabelFormat.agxText = "!!Label Format"
        Me.grpLabelFormat.Controls.Add(Me.optAvery8160)
        Me.grpLabelFormat.Controls.Add(Me.optAvery8161)
        Me.grpLabelFormat.Controls.Add(Me.optListing)
        Me.grpLabelFormat.Controls.Add(Me.optAvery8162)
        Me.grpLabelFormat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpLabelFormat.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpLabelFormat.Location = New System.Drawing.Point(12, 274)
        Me.grpLabelFormat.Name = "grpLabelFormat"
        Me.grpLabelFormat.Size = New System.Drawing.Size(448, 115)
        Me.grpLabelFormat.TabIndex = 8
        Me.grpLabelFormat.TabStop = False
        Me.grpLabelFormat.Text = "!!Label Format"
        '
        'optAvery8160
        '
        Me.optAvery8160.Checked = True
        Me.optAvery8160.Location = New System.Drawing.Point(6, 19)
        Me.optAvery8160.Name = "optAvery8160"
        Me.optAvery8160.Size = New System.Drawing.Size(435, 20)
        Me.optAvery8160.TabIndex = 9
        Me.optAvery8160.TabStop = True
        Me.optAvery8160.Text = "Avery 8160 (30 per page, 2 5/8 inch x 1 inch)"
        Me.optAvery8160.UseVisualStyleBackColor = True
        '
        'optAvery8161
        '
        Me.optAvery8161.Location = New System.Drawing.Point(6, 39)
        Me.optAvery8161.Name = "optAvery8161"
        Me.optAvery8161.Size = New System.Drawing.Size(435, 24)
        Me.optAvery8161.TabIndex = 10
        Me.optAvery8161.TabStop = True
        Me.optAvery8161.Text = "Avery 8161 (20 per page, 4 inch x 1 inch)"
        Me.optAvery8161.UseVisualStyleBackColor = True
        '
        'optListing
        '
        Me.optListing.Location = New System.Drawing.Point(6, 87)
        Me.optListing.Name = "optListing"
        Me.optListing.Size = New System.Drawing.Size(435, 24)
        Me.optListing.TabIndex = 12
        Me.optListing.TabStop = True
        Me.optListing.Text = "!!Listing"
        Me.optListing.UseVisualStyleBackColor = True
        '
        'optAvery8162
        '
        Me.optAvery8162.Location = New System.Drawing.Point(6, 63)
        Me.optAvery8162.Name = "optAvery8162"
        Me.optAvery8162.Size = New System.Drawing.Size(435, 24)
        Me.optAvery8162.TabIndex = 11
        Me.optAvery8162.TabStop = True
        Me.optAvery8162.Text = "Avery 8162 (14 per page, 4 inch x 1 1/3 inch)"
        Me.optAvery8162.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(440, 24)
        Me.lblHeader.TabIndex = 10
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flxCards
        '
        Me.flxCards.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxCards.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxCards.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxCards.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.flxCards.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxCards.Location = New System.Drawing.Point(0, 24)
        Me.flxCards.Name = "flxCards"
        Me.flxCards.Rows.DefaultSize = 19
        Me.flxCards.Size = New System.Drawing.Size(440, 209)
        Me.flxCards.StyleInfo = resources.GetString("flxCards.StyleInfo")
        Me.flxCards.TabIndex = 5
        Me.flxCards.TabStop = False
        '
        'ctxtNumberCopies
        '
        Me.ctxtNumberCopies.agxText = "ctxtNumberCopies"
        Me.ctxtNumberCopies.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNumberCopies.AutoSize = False
        Me.ctxtNumberCopies.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNumberCopies.Location = New System.Drawing.Point(298, 248)
        Me.ctxtNumberCopies.Name = "ctxtNumberCopies"
        Me.ctxtNumberCopies.Size = New System.Drawing.Size(72, 20)
        Me.ctxtNumberCopies.TabIndex = 7
        Me.ctxtNumberCopies.Tag = Nothing
        Me.ctxtNumberCopies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNumberCopies.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNumberCopies.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'AgxPanel1
        '
        Me.AgxPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.AgxPanel1.Controls.Add(Me.flxCards)
        Me.AgxPanel1.Controls.Add(Me.btnAll)
        Me.AgxPanel1.Controls.Add(Me.lblHeader)
        Me.AgxPanel1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.AgxPanel1.Location = New System.Drawing.Point(193, 9)
        Me.AgxPanel1.Name = "AgxPanel1"
        Me.AgxPanel1.Size = New System.Drawing.Size(440, 233)
        Me.AgxPanel1.TabIndex = 15
        '
        'frmContactLabelRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(654, 454)
        Me.Controls.Add(Me.AgxPanel1)
        Me.Controls.Add(Me.ctxtNumberCopies)
        Me.Controls.Add(Me.grpType)
        Me.Controls.Add(Me.grpLabelFormat)
        Me.Controls.Add(Me.lblCurrentLabelPosition)
        Me.Controls.Add(Me.btnStartingLabelPosition)
        Me.Controls.Add(Me.lblNumberLabels)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmContactLabelRptDlg"
        Me.Text = "Card Label Report Setup"
        Me.grpType.ResumeLayout(False)
        Me.grpType.PerformLayout()
        CType(Me.cboContactFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLabelFormat.ResumeLayout(False)
        CType(Me.flxCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNumberCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AgxPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
