<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchForFiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchForFiles))
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tbpAgex = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgexFiles = New MELRAREN.agxFlexGrid()
        Me.tbpAgexBackup = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgexBackupFiles = New MELRAREN.agxFlexGrid()
        Me.tbpAgexSnapshot = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgexSnapshotFiles = New MELRAREN.agxFlexGrid()
        Me.tbpAgAcc = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgaccFiles = New MELRAREN.agxFlexGrid()
        Me.tbpAgaccSnapshot = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgaccSnapshot = New MELRAREN.agxFlexGrid()
        Me.tbpAgaccBackup = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgaccBackup = New MELRAREN.agxFlexGrid()
        Me.tbpAgexTransfer = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgExTransfer = New MELRAREN.agxFlexGrid()
        Me.tbpAgaccTransfer = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAgAccTransfer = New MELRAREN.agxFlexGrid()
        Me.tbpAga = New DevExpress.XtraTab.XtraTabPage()
        Me.flxAga = New MELRAREN.agxFlexGrid()
        Me.AgxToolbar1 = New MELRAREN.agxToolbar()
        Me.cmlPrint = New C1.Win.C1Command.C1CommandLink()
        Me.cmdPrint = New C1.Win.C1Command.C1Command()
        Me.cmlExcel = New C1.Win.C1Command.C1CommandLink()
        Me.cmdExcel = New C1.Win.C1Command.C1Command()
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpAgex.SuspendLayout()
        CType(Me.flxAgexFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAgexBackup.SuspendLayout()
        CType(Me.flxAgexBackupFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAgexSnapshot.SuspendLayout()
        CType(Me.flxAgexSnapshotFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAgAcc.SuspendLayout()
        CType(Me.flxAgaccFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAgaccSnapshot.SuspendLayout()
        CType(Me.flxAgaccSnapshot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAgaccBackup.SuspendLayout()
        CType(Me.flxAgaccBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAgexTransfer.SuspendLayout()
        CType(Me.flxAgExTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAgaccTransfer.SuspendLayout()
        CType(Me.flxAgAccTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAga.SuspendLayout()
        CType(Me.flxAga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Appearance.Options.UseFont = True
        Me.tabMain.Location = New System.Drawing.Point(12, 33)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tbpAgex
        Me.tabMain.Size = New System.Drawing.Size(898, 430)
        Me.tabMain.TabIndex = 0
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbpAgex, Me.tbpAgexBackup, Me.tbpAgexSnapshot, Me.tbpAgAcc, Me.tbpAgaccSnapshot, Me.tbpAgaccBackup, Me.tbpAgexTransfer, Me.tbpAgaccTransfer, Me.tbpAga})
        '
        'tbpAgex
        '
        Me.tbpAgex.Controls.Add(Me.flxAgexFiles)
        Me.tbpAgex.Name = "tbpAgex"
        Me.tbpAgex.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgex.Text = ".agex"
        '
        'flxAgexFiles
        '
        Me.flxAgexFiles.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgexFiles.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgexFiles.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgexFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgexFiles.Location = New System.Drawing.Point(0, 0)
        Me.flxAgexFiles.Name = "flxAgexFiles"
        Me.flxAgexFiles.Rows.DefaultSize = 20
        Me.flxAgexFiles.Size = New System.Drawing.Size(896, 405)
        Me.flxAgexFiles.StyleInfo = resources.GetString("flxAgexFiles.StyleInfo")
        Me.flxAgexFiles.TabIndex = 0
        '
        'tbpAgexBackup
        '
        Me.tbpAgexBackup.Controls.Add(Me.flxAgexBackupFiles)
        Me.tbpAgexBackup.Name = "tbpAgexBackup"
        Me.tbpAgexBackup.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgexBackup.Text = ".agexbackup"
        '
        'flxAgexBackupFiles
        '
        Me.flxAgexBackupFiles.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgexBackupFiles.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgexBackupFiles.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgexBackupFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgexBackupFiles.Location = New System.Drawing.Point(0, 0)
        Me.flxAgexBackupFiles.Name = "flxAgexBackupFiles"
        Me.flxAgexBackupFiles.Rows.DefaultSize = 20
        Me.flxAgexBackupFiles.Size = New System.Drawing.Size(896, 405)
        Me.flxAgexBackupFiles.StyleInfo = resources.GetString("flxAgexBackupFiles.StyleInfo")
        Me.flxAgexBackupFiles.TabIndex = 1
        '
        'tbpAgexSnapshot
        '
        Me.tbpAgexSnapshot.Controls.Add(Me.flxAgexSnapshotFiles)
        Me.tbpAgexSnapshot.Name = "tbpAgexSnapshot"
        Me.tbpAgexSnapshot.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgexSnapshot.Text = ".agexsnapshot"
        '
        'flxAgexSnapshotFiles
        '
        Me.flxAgexSnapshotFiles.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgexSnapshotFiles.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgexSnapshotFiles.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgexSnapshotFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgexSnapshotFiles.Location = New System.Drawing.Point(0, 0)
        Me.flxAgexSnapshotFiles.Name = "flxAgexSnapshotFiles"
        Me.flxAgexSnapshotFiles.Rows.DefaultSize = 20
        Me.flxAgexSnapshotFiles.Size = New System.Drawing.Size(896, 405)
        Me.flxAgexSnapshotFiles.StyleInfo = resources.GetString("flxAgexSnapshotFiles.StyleInfo")
        Me.flxAgexSnapshotFiles.TabIndex = 2
        '
        'tbpAgAcc
        '
        Me.tbpAgAcc.Controls.Add(Me.flxAgaccFiles)
        Me.tbpAgAcc.Name = "tbpAgAcc"
        Me.tbpAgAcc.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgAcc.Text = ".agacc"
        '
        'flxAgaccFiles
        '
        Me.flxAgaccFiles.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgaccFiles.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgaccFiles.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgaccFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgaccFiles.Location = New System.Drawing.Point(0, 0)
        Me.flxAgaccFiles.Name = "flxAgaccFiles"
        Me.flxAgaccFiles.Rows.DefaultSize = 20
        Me.flxAgaccFiles.Size = New System.Drawing.Size(896, 405)
        Me.flxAgaccFiles.StyleInfo = resources.GetString("flxAgaccFiles.StyleInfo")
        Me.flxAgaccFiles.TabIndex = 1
        '
        'tbpAgaccSnapshot
        '
        Me.tbpAgaccSnapshot.Controls.Add(Me.flxAgaccSnapshot)
        Me.tbpAgaccSnapshot.Name = "tbpAgaccSnapshot"
        Me.tbpAgaccSnapshot.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgaccSnapshot.Text = ".agaccsnapshot"
        '
        'flxAgaccSnapshot
        '
        Me.flxAgaccSnapshot.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgaccSnapshot.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgaccSnapshot.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgaccSnapshot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgaccSnapshot.Location = New System.Drawing.Point(0, 0)
        Me.flxAgaccSnapshot.Name = "flxAgaccSnapshot"
        Me.flxAgaccSnapshot.Rows.DefaultSize = 20
        Me.flxAgaccSnapshot.Size = New System.Drawing.Size(896, 405)
        Me.flxAgaccSnapshot.StyleInfo = resources.GetString("flxAgaccSnapshot.StyleInfo")
        Me.flxAgaccSnapshot.TabIndex = 2
        '
        'tbpAgaccBackup
        '
        Me.tbpAgaccBackup.Controls.Add(Me.flxAgaccBackup)
        Me.tbpAgaccBackup.Name = "tbpAgaccBackup"
        Me.tbpAgaccBackup.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgaccBackup.Text = ".agaccbackup"
        '
        'flxAgaccBackup
        '
        Me.flxAgaccBackup.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgaccBackup.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgaccBackup.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgaccBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgaccBackup.Location = New System.Drawing.Point(0, 0)
        Me.flxAgaccBackup.Name = "flxAgaccBackup"
        Me.flxAgaccBackup.Rows.DefaultSize = 20
        Me.flxAgaccBackup.Size = New System.Drawing.Size(896, 405)
        Me.flxAgaccBackup.StyleInfo = resources.GetString("flxAgaccBackup.StyleInfo")
        Me.flxAgaccBackup.TabIndex = 2
        '
        'tbpAgexTransfer
        '
        Me.tbpAgexTransfer.Controls.Add(Me.flxAgExTransfer)
        Me.tbpAgexTransfer.Name = "tbpAgexTransfer"
        Me.tbpAgexTransfer.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgexTransfer.Text = ".agextransfer"
        '
        'flxAgExTransfer
        '
        Me.flxAgExTransfer.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgExTransfer.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgExTransfer.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgExTransfer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgExTransfer.Location = New System.Drawing.Point(0, 0)
        Me.flxAgExTransfer.Name = "flxAgExTransfer"
        Me.flxAgExTransfer.Rows.DefaultSize = 20
        Me.flxAgExTransfer.Size = New System.Drawing.Size(896, 405)
        Me.flxAgExTransfer.StyleInfo = resources.GetString("flxAgExTransfer.StyleInfo")
        Me.flxAgExTransfer.TabIndex = 2
        '
        'tbpAgaccTransfer
        '
        Me.tbpAgaccTransfer.Controls.Add(Me.flxAgAccTransfer)
        Me.tbpAgaccTransfer.Name = "tbpAgaccTransfer"
        Me.tbpAgaccTransfer.Size = New System.Drawing.Size(896, 405)
        Me.tbpAgaccTransfer.Text = ".agacctransfer"
        '
        'flxAgAccTransfer
        '
        Me.flxAgAccTransfer.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAgAccTransfer.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAgAccTransfer.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAgAccTransfer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAgAccTransfer.Location = New System.Drawing.Point(0, 0)
        Me.flxAgAccTransfer.Name = "flxAgAccTransfer"
        Me.flxAgAccTransfer.Rows.DefaultSize = 20
        Me.flxAgAccTransfer.Size = New System.Drawing.Size(896, 405)
        Me.flxAgAccTransfer.StyleInfo = resources.GetString("flxAgAccTransfer.StyleInfo")
        Me.flxAgAccTransfer.TabIndex = 2
        '
        'tbpAga
        '
        Me.tbpAga.Controls.Add(Me.flxAga)
        Me.tbpAga.Name = "tbpAga"
        Me.tbpAga.Size = New System.Drawing.Size(896, 405)
        Me.tbpAga.Text = ".aga"
        '
        'flxAga
        '
        Me.flxAga.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxAga.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxAga.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxAga.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAga.Location = New System.Drawing.Point(0, 0)
        Me.flxAga.Name = "flxAga"
        Me.flxAga.Rows.DefaultSize = 20
        Me.flxAga.Size = New System.Drawing.Size(896, 405)
        Me.flxAga.StyleInfo = resources.GetString("flxAga.StyleInfo")
        Me.flxAga.TabIndex = 3
        '
        'AgxToolbar1
        '
        Me.AgxToolbar1.AccessibleName = "Tool Bar"
        Me.AgxToolbar1.AutoSize = False
        Me.AgxToolbar1.Border.LeftEdge = False
        Me.AgxToolbar1.Border.RightEdge = False
        Me.AgxToolbar1.Border.Style = C1.Win.C1Command.BorderStyleEnum.None
        Me.AgxToolbar1.Border.Width = 1
        Me.AgxToolbar1.CommandHolder = Nothing
        Me.AgxToolbar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.cmlPrint, Me.cmlExcel})
        Me.AgxToolbar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AgxToolbar1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.AgxToolbar1.Location = New System.Drawing.Point(0, 0)
        Me.AgxToolbar1.Movable = False
        Me.AgxToolbar1.Name = "AgxToolbar1"
        Me.AgxToolbar1.Size = New System.Drawing.Size(915, 27)
        Me.AgxToolbar1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Black
        Me.AgxToolbar1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Black
        '
        'cmlPrint
        '
        Me.cmlPrint.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image
        Me.cmlPrint.Command = Me.cmdPrint
        Me.cmlPrint.Text = "!!Print"
        '
        'cmdPrint
        '
        Me.cmdPrint.Icon = CType(resources.GetObject("cmdPrint.Icon"), System.Drawing.Icon)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.cmdPrint.ShortcutText = ""
        Me.cmdPrint.Text = "!!Print..."
        '
        'cmlExcel
        '
        Me.cmlExcel.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image
        Me.cmlExcel.Command = Me.cmdExcel
        Me.cmlExcel.SortOrder = 1
        Me.cmlExcel.Text = "!!Excel"
        '
        'cmdExcel
        '
        Me.cmdExcel.Icon = CType(resources.GetObject("cmdExcel.Icon"), System.Drawing.Icon)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.ShortcutText = ""
        Me.cmdExcel.Text = "Open in &Excel"
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.cmdExcel)
        Me.C1CommandHolder1.Commands.Add(Me.cmdPrint)
        Me.C1CommandHolder1.Owner = Me
        '
        'frmSearchForFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 468)
        Me.Controls.Add(Me.AgxToolbar1)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "frmSearchForFiles"
        Me.Text = "File Search"
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tbpAgex.ResumeLayout(False)
        CType(Me.flxAgexFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAgexBackup.ResumeLayout(False)
        CType(Me.flxAgexBackupFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAgexSnapshot.ResumeLayout(False)
        CType(Me.flxAgexSnapshotFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAgAcc.ResumeLayout(False)
        CType(Me.flxAgaccFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAgaccSnapshot.ResumeLayout(False)
        CType(Me.flxAgaccSnapshot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAgaccBackup.ResumeLayout(False)
        CType(Me.flxAgaccBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAgexTransfer.ResumeLayout(False)
        CType(Me.flxAgExTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAgaccTransfer.ResumeLayout(False)
        CType(Me.flxAgAccTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAga.ResumeLayout(False)
        CType(Me.flxAga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbpAgex As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbpAgAcc As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbpAgexBackup As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flxAgexFiles As agxFlexGrid
    Friend WithEvents flxAgaccFiles As agxFlexGrid
    Friend WithEvents flxAgexBackupFiles As agxFlexGrid
    Friend WithEvents tbpAgexSnapshot As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbpAgaccSnapshot As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbpAgaccBackup As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbpAgexTransfer As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbpAgaccTransfer As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flxAgexSnapshotFiles As agxFlexGrid
    Friend WithEvents flxAgaccSnapshot As agxFlexGrid
    Friend WithEvents flxAgaccBackup As agxFlexGrid
    Friend WithEvents flxAgExTransfer As agxFlexGrid
    Friend WithEvents flxAgAccTransfer As agxFlexGrid
    Friend WithEvents tbpAga As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents flxAga As agxFlexGrid
    Friend WithEvents AgxToolbar1 As MELRAREN.agxToolbar
    Friend WithEvents cmlPrint As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmlExcel As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Private WithEvents cmdPrint As C1.Win.C1Command.C1Command
    Private WithEvents cmdExcel As C1.Win.C1Command.C1Command
End Class
