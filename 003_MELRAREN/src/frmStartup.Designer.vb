<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartup
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartup))
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblRecent = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.stpTips = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.lnkActivate = New agxLinkLabel()
        Me.btnRecent5 = New agxButtonText()
        Me.btnRecent4 = New agxButtonText()
        Me.btnRecent3 = New agxButtonText()
        Me.btnRecent2 = New agxButtonText()
        Me.btnRecent1 = New agxButtonText()
        Me.btnConvert = New agxButtonText()
        Me.btnSample = New agxButtonText()
        Me.btnRestore = New agxButtonText()
        Me.btnNew = New agxButtonText()
        Me.btnOpen = New agxButtonText()
        Me.btnExit = New GARDENIA.AEButton()
        Me.SuspendLayout()
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Black
        Me.imgList.Images.SetKeyName(0, "open.png")
        Me.imgList.Images.SetKeyName(1, "new.png")
        Me.imgList.Images.SetKeyName(2, "sample.png")
        Me.imgList.Images.SetKeyName(3, "restore.png")
        Me.imgList.Images.SetKeyName(4, "convert.png")
        '
        'lblRecent
        '
        Me.lblRecent.AutoSize = True
        Me.lblRecent.BackColor = System.Drawing.Color.Transparent
        Me.lblRecent.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblRecent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblRecent.Location = New System.Drawing.Point(461, 234)
        Me.lblRecent.Name = "lblRecent"
        Me.lblRecent.Size = New System.Drawing.Size(61, 21)
        Me.lblRecent.TabIndex = 16
        Me.lblRecent.Text = "Recent"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.BackColor = System.Drawing.Color.Transparent
        Me.lblStart.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblStart.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblStart.Location = New System.Drawing.Point(461, 12)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(45, 21)
        Me.lblStart.TabIndex = 17
        Me.lblStart.Text = "Start"
        '
        'stpTips
        '
        Me.stpTips.AutomaticDelay = 1000
        Me.stpTips.AutoPopDelay = 5000
        Me.stpTips.BackColor = System.Drawing.Color.Transparent
        Me.stpTips.BackgroundImage = My.Resources.Resources.imgToolTipBackground
        Me.stpTips.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.stpTips.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.stpTips.IsBalloon = True
        Me.stpTips.MaximumWidth = 500
        '
        'lnkActivate
        '
        Me.lnkActivate.agxAutoSize = True
        Me.lnkActivate.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lnkActivate.agxText = "!!Activate AgExpert Analyst"
        Me.lnkActivate.AutoSize = True
        Me.lnkActivate.BackColor = System.Drawing.Color.Transparent
        Me.lnkActivate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lnkActivate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lnkActivate.Location = New System.Drawing.Point(462, 403)
        Me.lnkActivate.Name = "lnkActivate"
        Me.lnkActivate.Size = New System.Drawing.Size(142, 13)
        Me.lnkActivate.TabIndex = 18
        Me.lnkActivate.TabStop = True
        Me.lnkActivate.Text = "!!Activate AgExpert Analyst"
        '
        'btnRecent5
        '
        Me.btnRecent5.agxText = "Recents..."
        Me.btnRecent5.AutoSize = True
        Me.btnRecent5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRecent5.BackColor = System.Drawing.Color.Transparent
        Me.btnRecent5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnRecent5.FlatAppearance.BorderSize = 0
        Me.btnRecent5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRecent5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRecent5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecent5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecent5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnRecent5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent5.ImageIndex = 0
        Me.btnRecent5.Location = New System.Drawing.Point(458, 353)
        Me.btnRecent5.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecent5.Name = "btnRecent5"
        Me.btnRecent5.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnRecent5.Size = New System.Drawing.Size(73, 27)
        Me.btnRecent5.TabIndex = 15
        Me.btnRecent5.Text = "Recents..."
        Me.btnRecent5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRecent5.UseVisualStyleBackColor = False
        Me.btnRecent5.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnRecent4
        '
        Me.btnRecent4.agxText = "Recents..."
        Me.btnRecent4.AutoSize = True
        Me.btnRecent4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRecent4.BackColor = System.Drawing.Color.Transparent
        Me.btnRecent4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnRecent4.FlatAppearance.BorderSize = 0
        Me.btnRecent4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRecent4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRecent4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecent4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecent4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnRecent4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent4.ImageIndex = 0
        Me.btnRecent4.Location = New System.Drawing.Point(458, 329)
        Me.btnRecent4.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecent4.Name = "btnRecent4"
        Me.btnRecent4.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnRecent4.Size = New System.Drawing.Size(73, 27)
        Me.btnRecent4.TabIndex = 14
        Me.btnRecent4.Text = "Recents..."
        Me.btnRecent4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRecent4.UseVisualStyleBackColor = False
        Me.btnRecent4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnRecent3
        '
        Me.btnRecent3.agxText = "Recents..."
        Me.btnRecent3.AutoSize = True
        Me.btnRecent3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRecent3.BackColor = System.Drawing.Color.Transparent
        Me.btnRecent3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnRecent3.FlatAppearance.BorderSize = 0
        Me.btnRecent3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRecent3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRecent3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecent3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecent3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnRecent3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent3.ImageIndex = 0
        Me.btnRecent3.Location = New System.Drawing.Point(458, 306)
        Me.btnRecent3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecent3.Name = "btnRecent3"
        Me.btnRecent3.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnRecent3.Size = New System.Drawing.Size(73, 27)
        Me.btnRecent3.TabIndex = 13
        Me.btnRecent3.Text = "Recents..."
        Me.btnRecent3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRecent3.UseVisualStyleBackColor = False
        Me.btnRecent3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnRecent2
        '
        Me.btnRecent2.agxText = "Recents..."
        Me.btnRecent2.AutoSize = True
        Me.btnRecent2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRecent2.BackColor = System.Drawing.Color.Transparent
        Me.btnRecent2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnRecent2.FlatAppearance.BorderSize = 0
        Me.btnRecent2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRecent2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRecent2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecent2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecent2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnRecent2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent2.ImageIndex = 0
        Me.btnRecent2.Location = New System.Drawing.Point(458, 282)
        Me.btnRecent2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecent2.Name = "btnRecent2"
        Me.btnRecent2.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnRecent2.Size = New System.Drawing.Size(73, 27)
        Me.btnRecent2.TabIndex = 12
        Me.btnRecent2.Text = "Recents..."
        Me.btnRecent2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRecent2.UseVisualStyleBackColor = False
        Me.btnRecent2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnRecent1
        '
        Me.btnRecent1.agxText = "Recents..."
        Me.btnRecent1.AutoSize = True
        Me.btnRecent1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRecent1.BackColor = System.Drawing.Color.Transparent
        Me.btnRecent1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnRecent1.FlatAppearance.BorderSize = 0
        Me.btnRecent1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRecent1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRecent1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecent1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecent1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnRecent1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent1.ImageIndex = 0
        Me.btnRecent1.Location = New System.Drawing.Point(458, 258)
        Me.btnRecent1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecent1.Name = "btnRecent1"
        Me.btnRecent1.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnRecent1.Size = New System.Drawing.Size(73, 27)
        Me.btnRecent1.TabIndex = 11
        Me.btnRecent1.Text = "Recents..."
        Me.btnRecent1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecent1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRecent1.UseVisualStyleBackColor = False
        Me.btnRecent1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnConvert
        '
        Me.btnConvert.agxText = "&Convertir le fichier de données d’Analyste AgExpert (version 2012-04/05)…"
        Me.btnConvert.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConvert.BackColor = System.Drawing.Color.Transparent
        Me.btnConvert.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnConvert.FlatAppearance.BorderSize = 0
        Me.btnConvert.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnConvert.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvert.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConvert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnConvert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConvert.ImageIndex = 0
        Me.btnConvert.ImageList = Me.imgList
        Me.btnConvert.Location = New System.Drawing.Point(456, 186)
        Me.btnConvert.Margin = New System.Windows.Forms.Padding(0)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnConvert.Size = New System.Drawing.Size(328, 44)
        Me.btnConvert.TabIndex = 9
        Me.btnConvert.Text = "&Convertir le fichier de données d’Analyste AgExpert (version 2012-04/05)…"
        Me.btnConvert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConvert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConvert.UseVisualStyleBackColor = False
        Me.btnConvert.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnSample
        '
        Me.btnSample.agxText = "Open Sample Data File"
        Me.btnSample.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSample.BackColor = System.Drawing.Color.Transparent
        Me.btnSample.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnSample.FlatAppearance.BorderSize = 0
        Me.btnSample.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSample.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSample.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSample.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSample.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnSample.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSample.ImageIndex = 0
        Me.btnSample.ImageList = Me.imgList
        Me.btnSample.Location = New System.Drawing.Point(456, 109)
        Me.btnSample.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSample.Name = "btnSample"
        Me.btnSample.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnSample.Size = New System.Drawing.Size(328, 44)
        Me.btnSample.TabIndex = 8
        Me.btnSample.Text = "Open Sample Data File"
        Me.btnSample.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSample.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSample.UseVisualStyleBackColor = False
        Me.btnSample.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnRestore
        '
        Me.btnRestore.agxText = "&Restaurer un fichier de données à partir d'une copie de sauvegarde…"
        Me.btnRestore.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRestore.BackColor = System.Drawing.Color.Transparent
        Me.btnRestore.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnRestore.FlatAppearance.BorderSize = 0
        Me.btnRestore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRestore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestore.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnRestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestore.ImageIndex = 0
        Me.btnRestore.ImageList = Me.imgList
        Me.btnRestore.Location = New System.Drawing.Point(456, 147)
        Me.btnRestore.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnRestore.Size = New System.Drawing.Size(328, 44)
        Me.btnRestore.TabIndex = 7
        Me.btnRestore.Text = "&Restaurer un fichier de données à partir d'une copie de sauvegarde…"
        Me.btnRestore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestore.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRestore.UseVisualStyleBackColor = False
        Me.btnRestore.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnNew
        '
        Me.btnNew.agxText = "Create New Data File..."
        Me.btnNew.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnNew.BackColor = System.Drawing.Color.Transparent
        Me.btnNew.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 0
        Me.btnNew.ImageList = Me.imgList
        Me.btnNew.Location = New System.Drawing.Point(456, 37)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnNew.Size = New System.Drawing.Size(328, 44)
        Me.btnNew.TabIndex = 5
        Me.btnNew.Text = "Create New Data File..."
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNew.UseVisualStyleBackColor = False
        Me.btnNew.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnOpen
        '
        Me.btnOpen.agxText = "Open Data File..."
        Me.btnOpen.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOpen.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.btnOpen.FlatAppearance.BorderSize = 0
        Me.btnOpen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.ImageIndex = 0
        Me.btnOpen.ImageList = Me.imgList
        Me.btnOpen.Location = New System.Drawing.Point(456, 73)
        Me.btnOpen.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnOpen.Size = New System.Drawing.Size(328, 44)
        Me.btnOpen.TabIndex = 6
        Me.btnOpen.Text = "Open Data File..."
        Me.btnOpen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOpen.UseVisualStyleBackColor = False
        Me.btnOpen.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
        '
        'btnExit
        '
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnExit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.Appearance.Options.UseForeColor = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(701, 403)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(92, 23)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "!!E&xit"
        '
        'frmStartup
        '
        AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.imgBigLogo
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(799, 432)
        Me.Controls.Add(Me.lnkActivate)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.lblRecent)
        Me.Controls.Add(Me.btnRecent5)
        Me.Controls.Add(Me.btnRecent4)
        Me.Controls.Add(Me.btnRecent3)
        Me.Controls.Add(Me.btnRecent2)
        Me.Controls.Add(Me.btnRecent1)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.btnSample)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnNew)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AgExpert"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExit As GARDENIA.AEButton
    Friend WithEvents btnOpen As agxButtonText
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents btnNew As agxButtonText
    Friend WithEvents btnRestore As agxButtonText
    Friend WithEvents btnSample As agxButtonText
    Friend WithEvents btnConvert As agxButtonText
    Friend WithEvents btnRecent1 As agxButtonText
    Friend WithEvents btnRecent2 As agxButtonText
    Friend WithEvents btnRecent3 As agxButtonText
    Friend WithEvents btnRecent4 As agxButtonText
    Friend WithEvents btnRecent5 As agxButtonText
    Friend WithEvents lblRecent As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents lnkActivate As agxLinkLabel
End Class
