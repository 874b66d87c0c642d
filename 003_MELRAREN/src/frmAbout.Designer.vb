<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnLicenseFile As GARDENIA.AEButton
    Friend WithEvents btnSettingsFile As GARDENIA.AEButton
    Friend WithEvents lblRepairedDate As System.Windows.Forms.Label
    Friend WithEvents lblDividerDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblDividerDate As System.Windows.Forms.Label
    Friend WithEvents lblGuid As System.Windows.Forms.Label
    Friend WithEvents lblLastBackedUp As System.Windows.Forms.Label
    Friend WithEvents lblLastBackupTime As System.Windows.Forms.Label
    Friend WithEvents lblLastBackedUpTo As System.Windows.Forms.Label
    Friend WithEvents lblLastBackupLocation As System.Windows.Forms.Label
    Friend WithEvents tbpSummary As System.Windows.Forms.TabPage
    Friend WithEvents tbpSystem As System.Windows.Forms.TabPage
    Friend WithEvents tbpDataFile As System.Windows.Forms.TabPage
    Friend WithEvents tbpVersion As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents lblDatabaseID As System.Windows.Forms.Label
    Friend WithEvents lblRepairedCaption As System.Windows.Forms.Label
    Friend WithEvents lblLatestPayrollVersion As System.Windows.Forms.Label
    Friend WithEvents lblLatestPayrollCaption As System.Windows.Forms.Label
    Friend WithEvents picEnglish As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblStatusCaption As System.Windows.Forms.Label
    Friend WithEvents lblBuildCaption As System.Windows.Forms.Label
    Friend WithEvents lblBuild As System.Windows.Forms.Label
    Friend WithEvents lblVersionCaption As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumCaption As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents lblPayrollModuleCaption As System.Windows.Forms.Label
    Friend WithEvents lblPayrollModule As System.Windows.Forms.Label
    Friend WithEvents lblCPUCaption As System.Windows.Forms.Label
    Friend WithEvents lblCPU As System.Windows.Forms.Label
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents lblWindowsVerCaption As System.Windows.Forms.Label
    Friend WithEvents lblWindows As System.Windows.Forms.Label
    Friend WithEvents lblInstalledRAM As System.Windows.Forms.Label
    Friend WithEvents lblFreeMemory As System.Windows.Forms.Label
    Friend WithEvents lblDiskSpace As System.Windows.Forms.Label
    Friend WithEvents lblInstalledRAMCaption As System.Windows.Forms.Label
    Friend WithEvents lblFreeMemoryCaption As System.Windows.Forms.Label
    Friend WithEvents lblFreeDiskSpace As System.Windows.Forms.Label
    Friend WithEvents lblInstallDirCaption As System.Windows.Forms.Label
    Friend WithEvents lblCurrentDataFileCaption As System.Windows.Forms.Label
    Friend WithEvents lblAppDir As System.Windows.Forms.Label
    Friend WithEvents lblCurrDataFile As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.lblPayrollModule = New System.Windows.Forms.Label()
        Me.lblPayrollModuleCaption = New System.Windows.Forms.Label()
        Me.lblSerialNo = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblSerialNumCaption = New System.Windows.Forms.Label()
        Me.lblVersionCaption = New System.Windows.Forms.Label()
        Me.lblBuild = New System.Windows.Forms.Label()
        Me.lblBuildCaption = New System.Windows.Forms.Label()
        Me.lblCurrDataFile = New System.Windows.Forms.Label()
        Me.lblAppDir = New System.Windows.Forms.Label()
        Me.lblCurrentDataFileCaption = New System.Windows.Forms.Label()
        Me.lblInstallDirCaption = New System.Windows.Forms.Label()
        Me.lblCPU = New System.Windows.Forms.Label()
        Me.lblCPUCaption = New System.Windows.Forms.Label()
        Me.lblWindows = New System.Windows.Forms.Label()
        Me.lblWindowsVerCaption = New System.Windows.Forms.Label()
        Me.lblInstalledRAM = New System.Windows.Forms.Label()
        Me.lblInstalledRAMCaption = New System.Windows.Forms.Label()
        Me.lblFreeMemory = New System.Windows.Forms.Label()
        Me.lblFreeMemoryCaption = New System.Windows.Forms.Label()
        Me.lblDiskSpace = New System.Windows.Forms.Label()
        Me.lblFreeDiskSpace = New System.Windows.Forms.Label()
        Me.lblSummary = New System.Windows.Forms.Label()
        Me.picEnglish = New System.Windows.Forms.PictureBox()
        Me.lblLatestPayrollVersion = New System.Windows.Forms.Label()
        Me.lblLatestPayrollCaption = New System.Windows.Forms.Label()
        Me.lblGuid = New System.Windows.Forms.Label()
        Me.lblLastBackupLocation = New System.Windows.Forms.Label()
        Me.lblLastBackedUpTo = New System.Windows.Forms.Label()
        Me.lblLastBackupTime = New System.Windows.Forms.Label()
        Me.lblLastBackedUp = New System.Windows.Forms.Label()
        Me.lblDatabaseID = New System.Windows.Forms.Label()
        Me.lblRepairedDate = New System.Windows.Forms.Label()
        Me.lblRepairedCaption = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblStatusCaption = New System.Windows.Forms.Label()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpVersion = New System.Windows.Forms.TabPage()
        Me.tbpDataFile = New System.Windows.Forms.TabPage()
        Me.lblDividerDate = New System.Windows.Forms.Label()
        Me.lblDividerDateLabel = New System.Windows.Forms.Label()
        Me.tbpSystem = New System.Windows.Forms.TabPage()
        Me.tbpSummary = New System.Windows.Forms.TabPage()
        Me.btnSearchForFiles = New GARDENIA.AEButton()
        Me.btnSettingsFile = New GARDENIA.AEButton()
        Me.btnLicenseFile = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        CType(Me.picEnglish, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpVersion.SuspendLayout()
        Me.tbpDataFile.SuspendLayout()
        Me.tbpSystem.SuspendLayout()
        Me.tbpSummary.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPayrollModule
        '
        Me.lblPayrollModule.BackColor = System.Drawing.Color.Transparent
        Me.lblPayrollModule.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollModule.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPayrollModule.Location = New System.Drawing.Point(208, 54)
        Me.lblPayrollModule.Name = "lblPayrollModule"
        Me.lblPayrollModule.Size = New System.Drawing.Size(221, 18)
        Me.lblPayrollModule.TabIndex = 20
        '
        'lblPayrollModuleCaption
        '
        Me.lblPayrollModuleCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblPayrollModuleCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollModuleCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPayrollModuleCaption.Location = New System.Drawing.Point(3, 54)
        Me.lblPayrollModuleCaption.Name = "lblPayrollModuleCaption"
        Me.lblPayrollModuleCaption.Size = New System.Drawing.Size(199, 18)
        Me.lblPayrollModuleCaption.TabIndex = 18
        Me.lblPayrollModuleCaption.Text = "Payroll module:"
        '
        'lblSerialNo
        '
        Me.lblSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSerialNo.Location = New System.Drawing.Point(208, 32)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(221, 18)
        Me.lblSerialNo.TabIndex = 16
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersion.Location = New System.Drawing.Point(208, 10)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(221, 18)
        Me.lblVersion.TabIndex = 15
        '
        'lblSerialNumCaption
        '
        Me.lblSerialNumCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNumCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSerialNumCaption.Location = New System.Drawing.Point(3, 32)
        Me.lblSerialNumCaption.Name = "lblSerialNumCaption"
        Me.lblSerialNumCaption.Size = New System.Drawing.Size(199, 18)
        Me.lblSerialNumCaption.TabIndex = 14
        Me.lblSerialNumCaption.Text = "Serial number:"
        '
        'lblVersionCaption
        '
        Me.lblVersionCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblVersionCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersionCaption.Location = New System.Drawing.Point(3, 10)
        Me.lblVersionCaption.Name = "lblVersionCaption"
        Me.lblVersionCaption.Size = New System.Drawing.Size(199, 18)
        Me.lblVersionCaption.TabIndex = 13
        Me.lblVersionCaption.Text = "Version:"
        '
        'lblBuild
        '
        Me.lblBuild.BackColor = System.Drawing.Color.Transparent
        Me.lblBuild.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuild.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBuild.Location = New System.Drawing.Point(208, 76)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(221, 18)
        Me.lblBuild.TabIndex = 19
        '
        'lblBuildCaption
        '
        Me.lblBuildCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblBuildCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuildCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBuildCaption.Location = New System.Drawing.Point(3, 76)
        Me.lblBuildCaption.Name = "lblBuildCaption"
        Me.lblBuildCaption.Size = New System.Drawing.Size(199, 18)
        Me.lblBuildCaption.TabIndex = 17
        Me.lblBuildCaption.Text = "Build:"
        '
        'lblCurrDataFile
        '
        Me.lblCurrDataFile.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrDataFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrDataFile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCurrDataFile.Location = New System.Drawing.Point(172, 10)
        Me.lblCurrDataFile.Name = "lblCurrDataFile"
        Me.lblCurrDataFile.Size = New System.Drawing.Size(257, 48)
        Me.lblCurrDataFile.TabIndex = 15
        '
        'lblAppDir
        '
        Me.lblAppDir.BackColor = System.Drawing.Color.Transparent
        Me.lblAppDir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppDir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAppDir.Location = New System.Drawing.Point(175, 58)
        Me.lblAppDir.Name = "lblAppDir"
        Me.lblAppDir.Size = New System.Drawing.Size(254, 32)
        Me.lblAppDir.TabIndex = 14
        '
        'lblCurrentDataFileCaption
        '
        Me.lblCurrentDataFileCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentDataFileCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentDataFileCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCurrentDataFileCaption.Location = New System.Drawing.Point(3, 10)
        Me.lblCurrentDataFileCaption.Name = "lblCurrentDataFileCaption"
        Me.lblCurrentDataFileCaption.Size = New System.Drawing.Size(172, 16)
        Me.lblCurrentDataFileCaption.TabIndex = 12
        Me.lblCurrentDataFileCaption.Text = "Fichier de données en cours :"
        '
        'lblInstallDirCaption
        '
        Me.lblInstallDirCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblInstallDirCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstallDirCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstallDirCaption.Location = New System.Drawing.Point(3, 58)
        Me.lblInstallDirCaption.Name = "lblInstallDirCaption"
        Me.lblInstallDirCaption.Size = New System.Drawing.Size(187, 16)
        Me.lblInstallDirCaption.TabIndex = 11
        Me.lblInstallDirCaption.Text = "Emplacement du logiciel :"
        '
        'lblCPU
        '
        Me.lblCPU.BackColor = System.Drawing.Color.Transparent
        Me.lblCPU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCPU.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCPU.Location = New System.Drawing.Point(214, 76)
        Me.lblCPU.Name = "lblCPU"
        Me.lblCPU.Size = New System.Drawing.Size(215, 18)
        Me.lblCPU.TabIndex = 28
        '
        'lblCPUCaption
        '
        Me.lblCPUCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCPUCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPUCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCPUCaption.Location = New System.Drawing.Point(3, 76)
        Me.lblCPUCaption.Name = "lblCPUCaption"
        Me.lblCPUCaption.Size = New System.Drawing.Size(205, 18)
        Me.lblCPUCaption.TabIndex = 27
        Me.lblCPUCaption.Text = "CPU:"
        '
        'lblWindows
        '
        Me.lblWindows.BackColor = System.Drawing.Color.Transparent
        Me.lblWindows.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblWindows.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWindows.Location = New System.Drawing.Point(214, 98)
        Me.lblWindows.Name = "lblWindows"
        Me.lblWindows.Size = New System.Drawing.Size(215, 35)
        Me.lblWindows.TabIndex = 26
        '
        'lblWindowsVerCaption
        '
        Me.lblWindowsVerCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblWindowsVerCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWindowsVerCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWindowsVerCaption.Location = New System.Drawing.Point(3, 98)
        Me.lblWindowsVerCaption.Name = "lblWindowsVerCaption"
        Me.lblWindowsVerCaption.Size = New System.Drawing.Size(205, 18)
        Me.lblWindowsVerCaption.TabIndex = 25
        Me.lblWindowsVerCaption.Text = "Windows version:"
        '
        'lblInstalledRAM
        '
        Me.lblInstalledRAM.BackColor = System.Drawing.Color.Transparent
        Me.lblInstalledRAM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInstalledRAM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstalledRAM.Location = New System.Drawing.Point(214, 54)
        Me.lblInstalledRAM.Name = "lblInstalledRAM"
        Me.lblInstalledRAM.Size = New System.Drawing.Size(215, 18)
        Me.lblInstalledRAM.TabIndex = 24
        Me.lblInstalledRAM.Text = "0 MB"
        '
        'lblInstalledRAMCaption
        '
        Me.lblInstalledRAMCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblInstalledRAMCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstalledRAMCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstalledRAMCaption.Location = New System.Drawing.Point(3, 54)
        Me.lblInstalledRAMCaption.Name = "lblInstalledRAMCaption"
        Me.lblInstalledRAMCaption.Size = New System.Drawing.Size(205, 18)
        Me.lblInstalledRAMCaption.TabIndex = 23
        Me.lblInstalledRAMCaption.Text = "Installed RAM:"
        '
        'lblFreeMemory
        '
        Me.lblFreeMemory.BackColor = System.Drawing.Color.Transparent
        Me.lblFreeMemory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblFreeMemory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFreeMemory.Location = New System.Drawing.Point(214, 32)
        Me.lblFreeMemory.Name = "lblFreeMemory"
        Me.lblFreeMemory.Size = New System.Drawing.Size(215, 18)
        Me.lblFreeMemory.TabIndex = 20
        Me.lblFreeMemory.Text = "0 KB"
        '
        'lblFreeMemoryCaption
        '
        Me.lblFreeMemoryCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblFreeMemoryCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreeMemoryCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFreeMemoryCaption.Location = New System.Drawing.Point(3, 32)
        Me.lblFreeMemoryCaption.Name = "lblFreeMemoryCaption"
        Me.lblFreeMemoryCaption.Size = New System.Drawing.Size(205, 18)
        Me.lblFreeMemoryCaption.TabIndex = 19
        Me.lblFreeMemoryCaption.Text = "Free memory:"
        '
        'lblDiskSpace
        '
        Me.lblDiskSpace.BackColor = System.Drawing.Color.Transparent
        Me.lblDiskSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDiskSpace.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDiskSpace.Location = New System.Drawing.Point(214, 10)
        Me.lblDiskSpace.Name = "lblDiskSpace"
        Me.lblDiskSpace.Size = New System.Drawing.Size(215, 18)
        Me.lblDiskSpace.TabIndex = 18
        Me.lblDiskSpace.Text = "0 KB"
        '
        'lblFreeDiskSpace
        '
        Me.lblFreeDiskSpace.BackColor = System.Drawing.Color.Transparent
        Me.lblFreeDiskSpace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreeDiskSpace.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFreeDiskSpace.Location = New System.Drawing.Point(3, 10)
        Me.lblFreeDiskSpace.Name = "lblFreeDiskSpace"
        Me.lblFreeDiskSpace.Size = New System.Drawing.Size(205, 18)
        Me.lblFreeDiskSpace.TabIndex = 17
        Me.lblFreeDiskSpace.Text = "Free disk space:"
        '
        'lblSummary
        '
        Me.lblSummary.BackColor = System.Drawing.Color.Transparent
        Me.lblSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSummary.Location = New System.Drawing.Point(10, 10)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(416, 126)
        Me.lblSummary.TabIndex = 0
        '
        'picEnglish
        '
        Me.picEnglish.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEnglish.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.picEnglish.Image = CType(resources.GetObject("picEnglish.Image"), System.Drawing.Image)
        Me.picEnglish.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picEnglish.Location = New System.Drawing.Point(6, 6)
        Me.picEnglish.Name = "picEnglish"
        Me.picEnglish.Size = New System.Drawing.Size(440, 236)
        Me.picEnglish.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEnglish.TabIndex = 17
        Me.picEnglish.TabStop = False
        '
        'lblLatestPayrollVersion
        '
        Me.lblLatestPayrollVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblLatestPayrollVersion.Location = New System.Drawing.Point(208, 98)
        Me.lblLatestPayrollVersion.Name = "lblLatestPayrollVersion"
        Me.lblLatestPayrollVersion.Size = New System.Drawing.Size(221, 18)
        Me.lblLatestPayrollVersion.TabIndex = 21
        '
        'lblLatestPayrollCaption
        '
        Me.lblLatestPayrollCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblLatestPayrollCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatestPayrollCaption.Location = New System.Drawing.Point(3, 98)
        Me.lblLatestPayrollCaption.Name = "lblLatestPayrollCaption"
        Me.lblLatestPayrollCaption.Size = New System.Drawing.Size(199, 18)
        Me.lblLatestPayrollCaption.TabIndex = 24
        Me.lblLatestPayrollCaption.Text = "Latest payroll update:"
        '
        'lblGuid
        '
        Me.lblGuid.BackColor = System.Drawing.Color.Transparent
        Me.lblGuid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGuid.Location = New System.Drawing.Point(215, 122)
        Me.lblGuid.Name = "lblGuid"
        Me.lblGuid.Size = New System.Drawing.Size(213, 16)
        Me.lblGuid.TabIndex = 28
        '
        'lblLastBackupLocation
        '
        Me.lblLastBackupLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackupLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBackupLocation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastBackupLocation.Location = New System.Drawing.Point(196, 174)
        Me.lblLastBackupLocation.Name = "lblLastBackupLocation"
        Me.lblLastBackupLocation.Size = New System.Drawing.Size(233, 32)
        Me.lblLastBackupLocation.TabIndex = 27
        '
        'lblLastBackedUpTo
        '
        Me.lblLastBackedUpTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackedUpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBackedUpTo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastBackedUpTo.Location = New System.Drawing.Point(3, 174)
        Me.lblLastBackedUpTo.Name = "lblLastBackedUpTo"
        Me.lblLastBackedUpTo.Size = New System.Drawing.Size(187, 32)
        Me.lblLastBackedUpTo.TabIndex = 26
        Me.lblLastBackedUpTo.Text = "Emplacement de la dernière copie de sauvegarde :"
        '
        'lblLastBackupTime
        '
        Me.lblLastBackupTime.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackupTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBackupTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastBackupTime.Location = New System.Drawing.Point(196, 158)
        Me.lblLastBackupTime.Name = "lblLastBackupTime"
        Me.lblLastBackupTime.Size = New System.Drawing.Size(233, 16)
        Me.lblLastBackupTime.TabIndex = 25
        '
        'lblLastBackedUp
        '
        Me.lblLastBackedUp.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackedUp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBackedUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastBackedUp.Location = New System.Drawing.Point(3, 158)
        Me.lblLastBackedUp.Name = "lblLastBackedUp"
        Me.lblLastBackedUp.Size = New System.Drawing.Size(187, 16)
        Me.lblLastBackedUp.TabIndex = 24
        Me.lblLastBackedUp.Text = "Dernière copie de sauvegarde :"
        '
        'lblDatabaseID
        '
        Me.lblDatabaseID.BackColor = System.Drawing.Color.Transparent
        Me.lblDatabaseID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabaseID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDatabaseID.Location = New System.Drawing.Point(3, 122)
        Me.lblDatabaseID.Name = "lblDatabaseID"
        Me.lblDatabaseID.Size = New System.Drawing.Size(217, 16)
        Me.lblDatabaseID.TabIndex = 22
        Me.lblDatabaseID.Text = "Identificateur de base de données :"
        '
        'lblRepairedDate
        '
        Me.lblRepairedDate.BackColor = System.Drawing.Color.Transparent
        Me.lblRepairedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepairedDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRepairedDate.Location = New System.Drawing.Point(181, 142)
        Me.lblRepairedDate.Name = "lblRepairedDate"
        Me.lblRepairedDate.Size = New System.Drawing.Size(248, 16)
        Me.lblRepairedDate.TabIndex = 21
        '
        'lblRepairedCaption
        '
        Me.lblRepairedCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblRepairedCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepairedCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRepairedCaption.Location = New System.Drawing.Point(3, 142)
        Me.lblRepairedCaption.Name = "lblRepairedCaption"
        Me.lblRepairedCaption.Size = New System.Drawing.Size(187, 16)
        Me.lblRepairedCaption.TabIndex = 20
        Me.lblRepairedCaption.Text = "Date de la réparation :"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStatus.Location = New System.Drawing.Point(178, 90)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(251, 16)
        Me.lblStatus.TabIndex = 19
        '
        'lblStatusCaption
        '
        Me.lblStatusCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStatusCaption.Location = New System.Drawing.Point(3, 90)
        Me.lblStatusCaption.Name = "lblStatusCaption"
        Me.lblStatusCaption.Size = New System.Drawing.Size(187, 16)
        Me.lblStatusCaption.TabIndex = 18
        Me.lblStatusCaption.Text = "État du fichier de données :"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpVersion)
        Me.tabMain.Controls.Add(Me.tbpDataFile)
        Me.tabMain.Controls.Add(Me.tbpSystem)
        Me.tabMain.Controls.Add(Me.tbpSummary)
        Me.tabMain.Location = New System.Drawing.Point(6, 246)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(444, 237)
        Me.tabMain.TabIndex = 24
        '
        'tbpVersion
        '
        Me.tbpVersion.Controls.Add(Me.lblLatestPayrollVersion)
        Me.tbpVersion.Controls.Add(Me.lblBuildCaption)
        Me.tbpVersion.Controls.Add(Me.lblVersionCaption)
        Me.tbpVersion.Controls.Add(Me.lblPayrollModule)
        Me.tbpVersion.Controls.Add(Me.lblLatestPayrollCaption)
        Me.tbpVersion.Controls.Add(Me.lblPayrollModuleCaption)
        Me.tbpVersion.Controls.Add(Me.lblBuild)
        Me.tbpVersion.Controls.Add(Me.lblSerialNo)
        Me.tbpVersion.Controls.Add(Me.lblSerialNumCaption)
        Me.tbpVersion.Controls.Add(Me.lblVersion)
        Me.tbpVersion.Location = New System.Drawing.Point(4, 22)
        Me.tbpVersion.Name = "tbpVersion"
        Me.tbpVersion.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpVersion.Size = New System.Drawing.Size(436, 211)
        Me.tbpVersion.TabIndex = 0
        Me.tbpVersion.Text = "Version"
        Me.tbpVersion.UseVisualStyleBackColor = True
        '
        'tbpDataFile
        '
        Me.tbpDataFile.Controls.Add(Me.lblDividerDate)
        Me.tbpDataFile.Controls.Add(Me.lblDividerDateLabel)
        Me.tbpDataFile.Controls.Add(Me.lblGuid)
        Me.tbpDataFile.Controls.Add(Me.lblLastBackupLocation)
        Me.tbpDataFile.Controls.Add(Me.lblLastBackupTime)
        Me.tbpDataFile.Controls.Add(Me.lblAppDir)
        Me.tbpDataFile.Controls.Add(Me.lblCurrDataFile)
        Me.tbpDataFile.Controls.Add(Me.lblRepairedDate)
        Me.tbpDataFile.Controls.Add(Me.lblStatus)
        Me.tbpDataFile.Controls.Add(Me.lblLastBackedUpTo)
        Me.tbpDataFile.Controls.Add(Me.lblCurrentDataFileCaption)
        Me.tbpDataFile.Controls.Add(Me.lblLastBackedUp)
        Me.tbpDataFile.Controls.Add(Me.lblInstallDirCaption)
        Me.tbpDataFile.Controls.Add(Me.lblDatabaseID)
        Me.tbpDataFile.Controls.Add(Me.lblRepairedCaption)
        Me.tbpDataFile.Controls.Add(Me.lblStatusCaption)
        Me.tbpDataFile.Location = New System.Drawing.Point(4, 22)
        Me.tbpDataFile.Name = "tbpDataFile"
        Me.tbpDataFile.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpDataFile.Size = New System.Drawing.Size(436, 211)
        Me.tbpDataFile.TabIndex = 1
        Me.tbpDataFile.Text = "Data File"
        Me.tbpDataFile.UseVisualStyleBackColor = True
        '
        'lblDividerDate
        '
        Me.lblDividerDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDividerDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDividerDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDividerDate.Location = New System.Drawing.Point(178, 106)
        Me.lblDividerDate.Name = "lblDividerDate"
        Me.lblDividerDate.Size = New System.Drawing.Size(251, 16)
        Me.lblDividerDate.TabIndex = 30
        '
        'lblDividerDateLabel
        '
        Me.lblDividerDateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblDividerDateLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDividerDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDividerDateLabel.Location = New System.Drawing.Point(3, 106)
        Me.lblDividerDateLabel.Name = "lblDividerDateLabel"
        Me.lblDividerDateLabel.Size = New System.Drawing.Size(187, 16)
        Me.lblDividerDateLabel.TabIndex = 29
        Me.lblDividerDateLabel.Text = "Date de division :"
        '
        'tbpSystem
        '
        Me.tbpSystem.Controls.Add(Me.lblInstalledRAMCaption)
        Me.tbpSystem.Controls.Add(Me.lblFreeMemory)
        Me.tbpSystem.Controls.Add(Me.lblFreeDiskSpace)
        Me.tbpSystem.Controls.Add(Me.lblDiskSpace)
        Me.tbpSystem.Controls.Add(Me.lblInstalledRAM)
        Me.tbpSystem.Controls.Add(Me.lblCPU)
        Me.tbpSystem.Controls.Add(Me.lblWindowsVerCaption)
        Me.tbpSystem.Controls.Add(Me.lblCPUCaption)
        Me.tbpSystem.Controls.Add(Me.lblWindows)
        Me.tbpSystem.Controls.Add(Me.lblFreeMemoryCaption)
        Me.tbpSystem.Location = New System.Drawing.Point(4, 22)
        Me.tbpSystem.Name = "tbpSystem"
        Me.tbpSystem.Size = New System.Drawing.Size(436, 211)
        Me.tbpSystem.TabIndex = 2
        Me.tbpSystem.Text = "System"
        Me.tbpSystem.UseVisualStyleBackColor = True
        '
        'tbpSummary
        '
        Me.tbpSummary.Controls.Add(Me.lblSummary)
        Me.tbpSummary.Location = New System.Drawing.Point(4, 22)
        Me.tbpSummary.Name = "tbpSummary"
        Me.tbpSummary.Size = New System.Drawing.Size(436, 211)
        Me.tbpSummary.TabIndex = 3
        Me.tbpSummary.Text = "Summary"
        Me.tbpSummary.UseVisualStyleBackColor = True
        '
        'btnSearchForFiles
        '
        Me.btnSearchForFiles.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSearchForFiles.Appearance.Options.UseForeColor = True
        Me.btnSearchForFiles.Location = New System.Drawing.Point(241, 488)
        Me.btnSearchForFiles.Name = "btnSearchForFiles"
        Me.btnSearchForFiles.Size = New System.Drawing.Size(119, 23)
        Me.btnSearchForFiles.TabIndex = 27
        Me.btnSearchForFiles.Text = "Search for files"
        '
        'btnSettingsFile
        '
        Me.btnSettingsFile.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSettingsFile.Appearance.Options.UseForeColor = True
        Me.btnSettingsFile.Location = New System.Drawing.Point(116, 488)
        Me.btnSettingsFile.Name = "btnSettingsFile"
        Me.btnSettingsFile.Size = New System.Drawing.Size(119, 23)
        Me.btnSettingsFile.TabIndex = 26
        Me.btnSettingsFile.Text = "Settings file"
        '
        'btnLicenseFile
        '
        Me.btnLicenseFile.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnLicenseFile.Appearance.Options.UseForeColor = True
        Me.btnLicenseFile.Location = New System.Drawing.Point(6, 488)
        Me.btnLicenseFile.Name = "btnLicenseFile"
        Me.btnLicenseFile.Size = New System.Drawing.Size(104, 23)
        Me.btnLicenseFile.TabIndex = 25
        Me.btnLicenseFile.Text = "License file"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(372, 488)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 15
        Me.btnOk.Text = "&OK"
        '
        'frmAbout
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(453, 516)
        Me.Controls.Add(Me.btnSearchForFiles)
        Me.Controls.Add(Me.btnSettingsFile)
        Me.Controls.Add(Me.btnLicenseFile)
        Me.Controls.Add(Me.picEnglish)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnOk)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        CType(Me.picEnglish, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tbpVersion.ResumeLayout(False)
        Me.tbpDataFile.ResumeLayout(False)
        Me.tbpSystem.ResumeLayout(False)
        Me.tbpSummary.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSearchForFiles As GARDENIA.AEButton

End Class
