<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportGrid2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportGrid2))
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.cmdExcel = New C1.Win.C1Command.C1Command()
        Me.cmdColumns = New C1.Win.C1Command.C1Command()
        Me.cmdPrint = New C1.Win.C1Command.C1Command()
        Me.cmdTreeAction = New C1.Win.C1Command.C1Command()
        Me.cmcGroupByCombo = New C1.Win.C1Command.C1CommandControl()
        Me.cboGroupBy = New System.Windows.Forms.ComboBox()
        Me.cmcZoom = New C1.Win.C1Command.C1CommandControl()
        Me.trkZoom = New DevExpress.XtraEditors.ZoomTrackBarControl()
        Me.cmdFind = New C1.Win.C1Command.C1Command()
        Me.ZoomTrackBarControl1 = New DevExpress.XtraEditors.ZoomTrackBarControl()
        Me.AgxToolbar1 = New MELRAREN.agxToolbar()
        Me.cmlPrint = New C1.Win.C1Command.C1CommandLink()
        Me.cmlExcel = New C1.Win.C1Command.C1CommandLink()
        Me.cmlGroupByCombo = New C1.Win.C1Command.C1CommandLink()
        Me.cmlColumns = New C1.Win.C1Command.C1CommandLink()
        Me.cmlTreeAction = New C1.Win.C1Command.C1CommandLink()
        Me.cmlZoom = New C1.Win.C1Command.C1CommandLink()
        Me.cmlFind = New C1.Win.C1Command.C1CommandLink()
        Me.flxReportControl = New MELRAREN.agxXtraGrid()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkZoom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomTrackBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomTrackBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AgxToolbar1.SuspendLayout()
        CType(Me.flxReportControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.cmdExcel)
        Me.C1CommandHolder1.Commands.Add(Me.cmdColumns)
        Me.C1CommandHolder1.Commands.Add(Me.cmdPrint)
        Me.C1CommandHolder1.Commands.Add(Me.cmdTreeAction)
        Me.C1CommandHolder1.Commands.Add(Me.cmcGroupByCombo)
        Me.C1CommandHolder1.Commands.Add(Me.cmcZoom)
        Me.C1CommandHolder1.Commands.Add(Me.cmdFind)
        Me.C1CommandHolder1.Owner = Me
        '
        'cmdExcel
        '
        Me.cmdExcel.Image = My.Resources.Resources.imgDocumentExcel
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.ShortcutText = ""
        Me.cmdExcel.Text = "Open in &Excel"
        '
        'cmdColumns
        '
        Me.cmdColumns.Image = My.Resources.Resources.imgTableDeleteColumn
        Me.cmdColumns.Name = "cmdColumns"
        Me.cmdColumns.ShortcutText = ""
        Me.cmdColumns.Text = "!!Columns"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.imgPrinter
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.cmdPrint.ShortcutText = ""
        Me.cmdPrint.Text = "!!Print..."
        '
        'cmdTreeAction
        '
        Me.cmdTreeAction.Image = My.Resources.Resources.imgUIScrollPaneTree
        Me.cmdTreeAction.Name = "cmdTreeAction"
        Me.cmdTreeAction.ShortcutText = ""
        '
        'cmcGroupByCombo
        '
        Me.cmcGroupByCombo.Control = Me.cboGroupBy
        Me.cmcGroupByCombo.HotFrame = C1.Win.C1Command.HotFrameEnum.Rectangle
        Me.cmcGroupByCombo.Name = "cmcGroupByCombo"
        Me.cmcGroupByCombo.ShortcutText = ""
        '
        'cboGroupBy
        '
        Me.cboGroupBy.Font = New System.Drawing.Font("Arial", 8.5!)
        Me.cboGroupBy.FormattingEnabled = True
        Me.cboGroupBy.Location = New System.Drawing.Point(131, 3)
        Me.cboGroupBy.Name = "cboGroupBy"
        Me.cboGroupBy.Size = New System.Drawing.Size(187, 22)
        Me.cboGroupBy.TabIndex = 0
        '
        'cmcZoom
        '
        Me.cmcZoom.Control = Me.trkZoom
        Me.cmcZoom.HotFrame = C1.Win.C1Command.HotFrameEnum.Rectangle
        Me.cmcZoom.Name = "cmcZoom"
        Me.cmcZoom.ShortcutText = ""
        '
        'trkZoom
        '
        Me.trkZoom.EditValue = Nothing
        Me.trkZoom.Location = New System.Drawing.Point(634, 3)
        Me.trkZoom.Name = "trkZoom"
        Me.trkZoom.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.trkZoom.Properties.Appearance.Options.UseBackColor = True
        Me.trkZoom.Properties.Middle = 5
        Me.trkZoom.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        Me.trkZoom.Size = New System.Drawing.Size(104, 23)
        Me.trkZoom.TabIndex = 3
        '
        'cmdFind
        '
        Me.cmdFind.Image = My.Resources.Resources.imgMagnifier
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.ShortcutText = ""
        Me.cmdFind.Text = "!!&Find"
        '
        'ZoomTrackBarControl1
        '
        Me.ZoomTrackBarControl1.EditValue = Nothing
        Me.ZoomTrackBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.ZoomTrackBarControl1.Name = "ZoomTrackBarControl1"
        Me.ZoomTrackBarControl1.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.ZoomTrackBarControl1.Properties.Appearance.Options.UseBackColor = True
        Me.ZoomTrackBarControl1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ZoomTrackBarControl1.Properties.Middle = 5
        Me.ZoomTrackBarControl1.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        Me.ZoomTrackBarControl1.Size = New System.Drawing.Size(103, 25)
        Me.ZoomTrackBarControl1.TabIndex = 2
        '
        'AgxToolbar1
        '
        Me.AgxToolbar1.AccessibleName = "Tool Bar"
        Me.AgxToolbar1.AutoSize = False
        Me.AgxToolbar1.Border.LeftEdge = False
        Me.AgxToolbar1.Border.RightEdge = False
        Me.AgxToolbar1.Border.Style = C1.Win.C1Command.BorderStyleEnum.Flat
        Me.AgxToolbar1.Border.Width = 1
        Me.AgxToolbar1.CommandHolder = Me.C1CommandHolder1
        Me.AgxToolbar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.cmlPrint, Me.cmlExcel, Me.cmlGroupByCombo, Me.cmlColumns, Me.cmlTreeAction, Me.cmlZoom, Me.cmlFind})
        Me.AgxToolbar1.Controls.Add(Me.cboGroupBy)
        Me.AgxToolbar1.Controls.Add(Me.trkZoom)
        Me.AgxToolbar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AgxToolbar1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.AgxToolbar1.Location = New System.Drawing.Point(0, 0)
        Me.AgxToolbar1.Movable = False
        Me.AgxToolbar1.Name = "AgxToolbar1"
        Me.AgxToolbar1.Size = New System.Drawing.Size(872, 27)
        Me.AgxToolbar1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2007Blue
        Me.AgxToolbar1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'cmlPrint
        '
        Me.cmlPrint.Command = Me.cmdPrint
        Me.cmlPrint.Text = "!!Print"
        '
        'cmlExcel
        '
        Me.cmlExcel.Command = Me.cmdExcel
        Me.cmlExcel.SortOrder = 1
        Me.cmlExcel.Text = "!!Excel"
        '
        'cmlGroupByCombo
        '
        Me.cmlGroupByCombo.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.cmlGroupByCombo.Command = Me.cmcGroupByCombo
        Me.cmlGroupByCombo.Delimiter = True
        Me.cmlGroupByCombo.SortOrder = 2
        Me.cmlGroupByCombo.Text = "!!Group By:"
        '
        'cmlColumns
        '
        Me.cmlColumns.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.cmlColumns.Command = Me.cmdColumns
        Me.cmlColumns.SortOrder = 3
        Me.cmlColumns.Text = "!!Columns"
        '
        'cmlTreeAction
        '
        Me.cmlTreeAction.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.cmlTreeAction.Command = Me.cmdTreeAction
        Me.cmlTreeAction.SortOrder = 4
        Me.cmlTreeAction.Text = "!!Expand/Collapse Tree"
        '
        'cmlZoom
        '
        Me.cmlZoom.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.cmlZoom.Command = Me.cmcZoom
        Me.cmlZoom.Delimiter = True
        Me.cmlZoom.SortOrder = 5
        Me.cmlZoom.Text = "!!Zoom:"
        '
        'cmlFind
        '
        Me.cmlFind.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.cmlFind.Command = Me.cmdFind
        Me.cmlFind.Delimiter = True
        Me.cmlFind.SortOrder = 6
        '
        'flxReportControl
        '
        Me.flxReportControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxReportControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxReportControl.Location = New System.Drawing.Point(0, 27)
        Me.flxReportControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.flxReportControl.MainView = Me.GridView1
        Me.flxReportControl.Name = "flxReportControl"
        Me.flxReportControl.Size = New System.Drawing.Size(872, 574)
        Me.flxReportControl.TabIndex = 3
        Me.flxReportControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.flxReportControl
        Me.GridView1.Name = "GridView1"
        '
        'frmReportGrid2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(872, 601)
        Me.Controls.Add(Me.flxReportControl)
        Me.Controls.Add(Me.AgxToolbar1)
        Me.Controls.Add(Me.ZoomTrackBarControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportGrid2"
        Me.Text = "!!Report Viewer"
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkZoom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomTrackBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomTrackBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AgxToolbar1.ResumeLayout(False)
        Me.AgxToolbar1.PerformLayout()
        CType(Me.flxReportControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents cmdColumns As C1.Win.C1Command.C1Command
    Friend WithEvents cmdPrint As C1.Win.C1Command.C1Command
    Friend WithEvents cmdExcel As C1.Win.C1Command.C1Command
    Friend WithEvents AgxToolbar1 As agxToolbar
    Friend WithEvents cmlPrint As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmlExcel As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmlColumns As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdTreeAction As C1.Win.C1Command.C1Command
    Friend WithEvents cmlTreeAction As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmcGroupByCombo As C1.Win.C1Command.C1CommandControl
    Friend WithEvents cboGroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents cmlGroupByCombo As C1.Win.C1Command.C1CommandLink
    Friend WithEvents ZoomTrackBarControl1 As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents cmcZoom As C1.Win.C1Command.C1CommandControl
    Friend WithEvents trkZoom As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents cmlZoom As C1.Win.C1Command.C1CommandLink
    Friend WithEvents flxReportControl As agxXtraGrid
    Friend WithEvents cmdFind As C1.Win.C1Command.C1Command
    Friend WithEvents cmlFind As C1.Win.C1Command.C1CommandLink
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
