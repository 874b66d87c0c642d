<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCDMain
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdCancel As GARDENIA.AEButton
    Public WithEvents cmdWriteDisc As GARDENIA.AEButton
    Public WithEvents cmdExpand As GARDENIA.AEButton
    Public WithEvents cmdErase As GARDENIA.AEButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Public WithEvents lblFileLabel As System.Windows.Forms.Label
    Friend WithEvents prgTotal As System.Windows.Forms.ProgressBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents lblDevice As System.Windows.Forms.Label
    Public WithEvents lblWriteSpeed As System.Windows.Forms.Label
    Public WithEvents lblVolType As System.Windows.Forms.Label
    Public WithEvents lblVolIdentifier As System.Windows.Forms.Label
    Public WithEvents chkDiscAtOnce As GARDENIA.AECheckEdit
    Public WithEvents cboWriteSpeed As System.Windows.Forms.ComboBox
    Public WithEvents cboDevices As System.Windows.Forms.ComboBox
    Public WithEvents cboVolumeType As System.Windows.Forms.ComboBox
    Public WithEvents chkUseFileDates As GARDENIA.AECheckEdit
    Public WithEvents chkUseMode2XA As GARDENIA.AECheckEdit
    Public WithEvents txtVolIdentifier As System.Windows.Forms.TextBox
    Public WithEvents chkAutoVerify As GARDENIA.AECheckEdit
    Public WithEvents chkTestWrite As GARDENIA.AECheckEdit
    Public WithEvents chkFinalizeDisc As GARDENIA.AECheckEdit
    Public WithEvents chkCacheImage As GARDENIA.AECheckEdit
    Public WithEvents chkUseBufferProtect As GARDENIA.AECheckEdit
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCDMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkUseBufferProtect = New GARDENIA.AECheckEdit()
        Me.chkCacheImage = New GARDENIA.AECheckEdit()
        Me.chkFinalizeDisc = New GARDENIA.AECheckEdit()
        Me.chkTestWrite = New GARDENIA.AECheckEdit()
        Me.chkAutoVerify = New GARDENIA.AECheckEdit()
        Me.chkUseMode2XA = New GARDENIA.AECheckEdit()
        Me.chkUseFileDates = New GARDENIA.AECheckEdit()
        Me.chkDiscAtOnce = New GARDENIA.AECheckEdit()
        Me.cmdCancel = New GARDENIA.AEButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtVolIdentifier = New System.Windows.Forms.TextBox()
        Me.cboVolumeType = New System.Windows.Forms.ComboBox()
        Me.cmdWriteDisc = New GARDENIA.AEButton()
        Me.cboDevices = New System.Windows.Forms.ComboBox()
        Me.cboWriteSpeed = New System.Windows.Forms.ComboBox()
        Me.lblVolIdentifier = New System.Windows.Forms.Label()
        Me.lblVolType = New System.Windows.Forms.Label()
        Me.lblWriteSpeed = New System.Windows.Forms.Label()
        Me.lblDevice = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.prgTotal = New System.Windows.Forms.ProgressBar()
        Me.lblFileLabel = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdErase = New GARDENIA.AEButton()
        Me.cmdExpand = New GARDENIA.AEButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkUseBufferProtect
        '
        Me.chkUseBufferProtect.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseBufferProtect.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseBufferProtect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseBufferProtect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseBufferProtect.Location = New System.Drawing.Point(600, 68)
        Me.chkUseBufferProtect.Name = "chkUseBufferProtect"
        Me.chkUseBufferProtect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseBufferProtect.Size = New System.Drawing.Size(168, 21)
        Me.chkUseBufferProtect.TabIndex = 15
        Me.chkUseBufferProtect.TabStop = False
        Me.chkUseBufferProtect.Text = "Use Buffer Protection"
        '
        'chkCacheImage
        '
        Me.chkCacheImage.BackColor = System.Drawing.SystemColors.Control
        Me.chkCacheImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCacheImage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCacheImage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCacheImage.Location = New System.Drawing.Point(600, 12)
        Me.chkCacheImage.Name = "chkCacheImage"
        Me.chkCacheImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCacheImage.Size = New System.Drawing.Size(168, 21)
        Me.chkCacheImage.TabIndex = 14
        Me.chkCacheImage.TabStop = False
        Me.chkCacheImage.Text = "Cache Image"
        '
        'chkFinalizeDisc
        '
        Me.chkFinalizeDisc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkFinalizeDisc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFinalizeDisc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFinalizeDisc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFinalizeDisc.Location = New System.Drawing.Point(9, 151)
        Me.chkFinalizeDisc.Name = "chkFinalizeDisc"
        Me.chkFinalizeDisc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFinalizeDisc.Size = New System.Drawing.Size(375, 21)
        Me.chkFinalizeDisc.TabIndex = 5
        Me.chkFinalizeDisc.Text = "Close the disc after burning"
        Me.chkFinalizeDisc.Visible = False
        '
        'chkTestWrite
        '
        Me.chkTestWrite.BackColor = System.Drawing.SystemColors.Control
        Me.chkTestWrite.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTestWrite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTestWrite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTestWrite.Location = New System.Drawing.Point(600, 40)
        Me.chkTestWrite.Name = "chkTestWrite"
        Me.chkTestWrite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTestWrite.Size = New System.Drawing.Size(168, 21)
        Me.chkTestWrite.TabIndex = 12
        Me.chkTestWrite.TabStop = False
        Me.chkTestWrite.Text = "Test Write"
        '
        'chkAutoVerify
        '
        Me.chkAutoVerify.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkAutoVerify.Checked = True
        Me.chkAutoVerify.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoVerify.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoVerify.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoVerify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoVerify.Location = New System.Drawing.Point(9, 177)
        Me.chkAutoVerify.Name = "chkAutoVerify"
        Me.chkAutoVerify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoVerify.Size = New System.Drawing.Size(375, 21)
        Me.chkAutoVerify.TabIndex = 7
        Me.chkAutoVerify.Text = "Verify after burning"
        Me.chkAutoVerify.Visible = False
        '
        'chkUseMode2XA
        '
        Me.chkUseMode2XA.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseMode2XA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseMode2XA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseMode2XA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseMode2XA.Location = New System.Drawing.Point(600, 96)
        Me.chkUseMode2XA.Name = "chkUseMode2XA"
        Me.chkUseMode2XA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseMode2XA.Size = New System.Drawing.Size(168, 21)
        Me.chkUseMode2XA.TabIndex = 9
        Me.chkUseMode2XA.TabStop = False
        Me.chkUseMode2XA.Text = "Mode2XA (CD Only)"
        '
        'chkUseFileDates
        '
        Me.chkUseFileDates.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseFileDates.Checked = True
        Me.chkUseFileDates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseFileDates.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseFileDates.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseFileDates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseFileDates.Location = New System.Drawing.Point(600, 124)
        Me.chkUseFileDates.Name = "chkUseFileDates"
        Me.chkUseFileDates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseFileDates.Size = New System.Drawing.Size(168, 21)
        Me.chkUseFileDates.TabIndex = 8
        Me.chkUseFileDates.TabStop = False
        Me.chkUseFileDates.Text = "Use File Dates"
        '
        'chkDiscAtOnce
        '
        Me.chkDiscAtOnce.BackColor = System.Drawing.SystemColors.Control
        Me.chkDiscAtOnce.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDiscAtOnce.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiscAtOnce.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiscAtOnce.Location = New System.Drawing.Point(600, 180)
        Me.chkDiscAtOnce.Name = "chkDiscAtOnce"
        Me.chkDiscAtOnce.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDiscAtOnce.Size = New System.Drawing.Size(168, 21)
        Me.chkDiscAtOnce.TabIndex = 7
        Me.chkDiscAtOnce.TabStop = False
        Me.chkDiscAtOnce.Text = "Disc-At-Once"
        '
        'cmdCancel
        '
        Me.cmdCancel.Appearance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Appearance.Options.UseFont = True
        Me.cmdCancel.Appearance.Options.UseForeColor = True
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Location = New System.Drawing.Point(347, 38)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 53
        Me.cmdCancel.Text = "&Cancel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'txtVolIdentifier
        '
        Me.txtVolIdentifier.AcceptsReturn = True
        Me.txtVolIdentifier.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolIdentifier.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVolIdentifier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVolIdentifier.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVolIdentifier.Location = New System.Drawing.Point(137, 35)
        Me.txtVolIdentifier.MaxLength = 32
        Me.txtVolIdentifier.Name = "txtVolIdentifier"
        Me.txtVolIdentifier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVolIdentifier.Size = New System.Drawing.Size(287, 20)
        Me.txtVolIdentifier.TabIndex = 1
        Me.txtVolIdentifier.Text = "New Disc"
        '
        'cboVolumeType
        '
        Me.cboVolumeType.BackColor = System.Drawing.SystemColors.Window
        Me.cboVolumeType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVolumeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVolumeType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVolumeType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVolumeType.Location = New System.Drawing.Point(137, 86)
        Me.cboVolumeType.Name = "cboVolumeType"
        Me.cboVolumeType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVolumeType.Size = New System.Drawing.Size(287, 22)
        Me.cboVolumeType.TabIndex = 3
        Me.cboVolumeType.Visible = False
        '
        'cmdWriteDisc
        '
        Me.cmdWriteDisc.Appearance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWriteDisc.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWriteDisc.Appearance.Options.UseFont = True
        Me.cmdWriteDisc.Appearance.Options.UseForeColor = True
        Me.cmdWriteDisc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWriteDisc.Location = New System.Drawing.Point(266, 38)
        Me.cmdWriteDisc.Name = "cmdWriteDisc"
        Me.cmdWriteDisc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWriteDisc.Size = New System.Drawing.Size(75, 23)
        Me.cmdWriteDisc.TabIndex = 52
        Me.cmdWriteDisc.Text = "&Burn"
        '
        'cboDevices
        '
        Me.cboDevices.BackColor = System.Drawing.SystemColors.Window
        Me.cboDevices.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDevices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDevices.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDevices.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDevices.Location = New System.Drawing.Point(137, 61)
        Me.cboDevices.Name = "cboDevices"
        Me.cboDevices.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDevices.Size = New System.Drawing.Size(287, 22)
        Me.cboDevices.TabIndex = 2
        Me.cboDevices.Visible = False
        '
        'cboWriteSpeed
        '
        Me.cboWriteSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.cboWriteSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboWriteSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWriteSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWriteSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboWriteSpeed.Location = New System.Drawing.Point(137, 112)
        Me.cboWriteSpeed.Name = "cboWriteSpeed"
        Me.cboWriteSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboWriteSpeed.Size = New System.Drawing.Size(87, 22)
        Me.cboWriteSpeed.TabIndex = 4
        Me.cboWriteSpeed.Visible = False
        '
        'lblVolIdentifier
        '
        Me.lblVolIdentifier.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVolIdentifier.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVolIdentifier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolIdentifier.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVolIdentifier.Location = New System.Drawing.Point(9, 33)
        Me.lblVolIdentifier.Name = "lblVolIdentifier"
        Me.lblVolIdentifier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVolIdentifier.Size = New System.Drawing.Size(124, 20)
        Me.lblVolIdentifier.TabIndex = 17
        Me.lblVolIdentifier.Text = "Volume label:"
        Me.lblVolIdentifier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVolType
        '
        Me.lblVolType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVolType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVolType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVolType.Location = New System.Drawing.Point(9, 86)
        Me.lblVolType.Name = "lblVolType"
        Me.lblVolType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVolType.Size = New System.Drawing.Size(124, 26)
        Me.lblVolType.TabIndex = 16
        Me.lblVolType.Text = "Volume type:"
        Me.lblVolType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVolType.Visible = False
        '
        'lblWriteSpeed
        '
        Me.lblWriteSpeed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblWriteSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWriteSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWriteSpeed.Location = New System.Drawing.Point(9, 112)
        Me.lblWriteSpeed.Name = "lblWriteSpeed"
        Me.lblWriteSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWriteSpeed.Size = New System.Drawing.Size(124, 20)
        Me.lblWriteSpeed.TabIndex = 5
        Me.lblWriteSpeed.Text = "Burn speed:"
        Me.lblWriteSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWriteSpeed.Visible = False
        '
        'lblDevice
        '
        Me.lblDevice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDevice.Location = New System.Drawing.Point(9, 61)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDevice.Size = New System.Drawing.Size(124, 20)
        Me.lblDevice.TabIndex = 4
        Me.lblDevice.Text = "Device:"
        Me.lblDevice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDevice.Visible = False
        '
        'prgTotal
        '
        Me.prgTotal.Location = New System.Drawing.Point(4, 4)
        Me.prgTotal.Name = "prgTotal"
        Me.prgTotal.Size = New System.Drawing.Size(416, 22)
        Me.prgTotal.TabIndex = 26
        '
        'lblFileLabel
        '
        Me.lblFileLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblFileLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileLabel.Location = New System.Drawing.Point(9, 9)
        Me.lblFileLabel.Name = "lblFileLabel"
        Me.lblFileLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileLabel.Size = New System.Drawing.Size(124, 20)
        Me.lblFileLabel.TabIndex = 29
        Me.lblFileLabel.Text = "Data file:"
        Me.lblFileLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(137, 9)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(287, 20)
        Me.lblFile.TabIndex = 30
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdErase)
        Me.Panel1.Controls.Add(Me.cmdExpand)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdWriteDisc)
        Me.Panel1.Controls.Add(Me.prgTotal)
        Me.Panel1.Location = New System.Drawing.Point(4, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(428, 68)
        Me.Panel1.TabIndex = 31
        '
        'cmdErase
        '
        Me.cmdErase.Appearance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdErase.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdErase.Appearance.Options.UseFont = True
        Me.cmdErase.Appearance.Options.UseForeColor = True
        Me.cmdErase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdErase.Location = New System.Drawing.Point(86, 38)
        Me.cmdErase.Name = "cmdErase"
        Me.cmdErase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdErase.Size = New System.Drawing.Size(84, 23)
        Me.cmdErase.TabIndex = 51
        Me.cmdErase.Text = "&Erase Disc..."
        '
        'cmdExpand
        '
        Me.cmdExpand.Appearance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExpand.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExpand.Appearance.Options.UseFont = True
        Me.cmdExpand.Appearance.Options.UseForeColor = True
        Me.cmdExpand.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExpand.Location = New System.Drawing.Point(5, 38)
        Me.cmdExpand.Name = "cmdExpand"
        Me.cmdExpand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExpand.Size = New System.Drawing.Size(75, 23)
        Me.cmdExpand.TabIndex = 50
        Me.cmdExpand.Text = "E&xpand"
        '
        'frmCDMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(432, 309)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkUseFileDates)
        Me.Controls.Add(Me.txtVolIdentifier)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.lblFileLabel)
        Me.Controls.Add(Me.chkUseBufferProtect)
        Me.Controls.Add(Me.chkCacheImage)
        Me.Controls.Add(Me.chkTestWrite)
        Me.Controls.Add(Me.chkUseMode2XA)
        Me.Controls.Add(Me.chkDiscAtOnce)
        Me.Controls.Add(Me.lblVolIdentifier)
        Me.Controls.Add(Me.lblVolType)
        Me.Controls.Add(Me.chkAutoVerify)
        Me.Controls.Add(Me.chkFinalizeDisc)
        Me.Controls.Add(Me.cboVolumeType)
        Me.Controls.Add(Me.cboWriteSpeed)
        Me.Controls.Add(Me.lblDevice)
        Me.Controls.Add(Me.lblWriteSpeed)
        Me.Controls.Add(Me.cboDevices)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(250, 196)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCDMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Back Up to CD or DVD"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
