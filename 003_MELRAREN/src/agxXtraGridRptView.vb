' Turns a banded grid view into a read-only report view whose columns all sit in one title band,
' built from a report DataTable. The constructor binds the table and loads any saved column
' layout. PopulateColumns then creates one styled ReportColumn per table column and reapplies that
' layout. Callers configure the report through the agx methods: grouping sequences, running
' balances, summaries, custom sorts, conditional formats, drill-down cells, printing and export.
' The grid's events read the state kept on each ReportColumn and in the per-cell metadata
' dictionary to compute unbound values, summaries, sort order, group row text and cell styling.
' The shared style table must be filled by InitStyles before any ReportColumn is built.
Option Strict On

Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Registrator
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Printing
Imports DevExpress.XtraPrinting
Imports MELRAREN.Reports

Partial Friend Class agxXtraGridRptView
    Inherits BandedGridView

    ''' <summary>
    ''' Type name returned both by this view's ViewName and by Registrator, so the grid's registry
    ''' finds this view type under the same string.
    ''' </summary>
    Friend Shared ReadOnly ClassName As String = GetType(agxXtraGridRptView).Name
    ''' <summary>
    ''' Group level that agxCycleGroupExpansion collapses next. It is Nothing when there is no
    ''' grouping and -1 once every level is collapsed. ExpandAllGroups and StartGrouping reset it to
    ''' the highest GroupIndex.
    ''' </summary>
    Private mintGroupLevel As Integer? = Nothing
    ''' <summary>
    ''' Raised from RaiseRowCellClick when a clicked data cell has a drill-down object stored
    ''' through agxSetDrillDown.
    ''' </summary>
    Public Event agxDrillDown(sender As Object, e As DrillDownEventArgs)

    ''' <summary>
    ''' Title parts stored by InitBand. CustomDrawBandHeader draws the date right-aligned with the
    ''' business and title below it, and agxPrint puts them in the page header.
    ''' </summary>
    Private mstrDate As String
    Private mstrBusiness As String
    Private mstrTitle As String

    ''' <summary>
    ''' Lets the grid's view registry create this view by name; CreateView uses the one-argument
    ''' constructor, which starts with an empty table.
    ''' </summary>
    Public Class Registrator
        Inherits BandedGridInfoRegistrator

        Public Overrides ReadOnly Property ViewName() As String
            Get
                Return agxXtraGridRptView.ClassName
            End Get
        End Property

        Public Overrides Function CreateView(grid As DevExpress.XtraGrid.GridControl) As DevExpress.XtraGrid.Views.Base.BaseView
            Return New agxXtraGridRptView(grid)
        End Function
    End Class

    ''' <summary>
    ''' Must equal Registrator.ViewName so the grid matches this view to its registrator.
    ''' </summary>
    Protected Overrides ReadOnly Property ViewName() As String
        Get
            Return ClassName
        End Get
    End Property

    ''' <summary>
    ''' Redeclared only to give the designer a default that matches the value Init sets, so None
    ''' isn't serialized.
    ''' </summary>
    <DefaultValue(DrawFocusRectStyle.None)>
    Public Overrides Property FocusRectStyle As DrawFocusRectStyle
        Get
            Return MyBase.FocusRectStyle
        End Get
        Set(value As DrawFocusRectStyle)
            MyBase.FocusRectStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Designer default matching the paint style Init sets.
    ''' </summary>
    <DefaultValue("MixedXP")>
    Public Overrides Property PaintStyleName As String
        Get
            Return MyBase.PaintStyleName
        End Get
        Set(value As String)
            MyBase.PaintStyleName = value
        End Set
    End Property


#Region "ReportPrintInfo"

    ''' <summary>
    ''' Print layout returned by CreatePrintInfoInstance; it changes only how group rows print, so
    ''' printed group text matches the text CustomDrawGroupRow shows on screen.
    ''' </summary>
    Public Class ReportPrintInfo
        Inherits BandedGridViewPrintInfo

        Public Sub New(args As PrintInfoArgs)
            MyBase.New(args)
        End Sub
        ''' <summary>
        ''' Prints one group row as a single text brick from the level's indent to the widest row,
        ''' then moves the print position down by the row height.
        ''' </summary>
        Protected Overrides Sub PrintGroupRow(intRowHandle As Integer, intLevel As Integer)
            Dim bsGroupRow As BrickStyle = Bricks.Item("GroupRow")
            Dim rc As Rectangle = Rectangle.Empty
            ' Each level shifts the brick right by LevelIndent; with Indent 0 and LevelIndent 16,
            ' a level-2 row starts at X 32 and its width is fMaxRowWidth minus 32.
            rc.X = Indent + intLevel * CType(ViewViewInfo, GridViewInfo).LevelIndent
            rc.Width = fMaxRowWidth - rc.Left
            rc.Y = Me.Y
            rc.Height = CurrentRowHeight

            ' agxOptionsPrint defaults UsePrintStyles to False, so normally the Else branch runs:
            ' the printed row takes the on-screen appearance for its level and keeps the print
            ' brick's sides, border width and string format.
            If (CType(View.OptionsPrint, GridOptionsPrint).UsePrintStyles) Then
                SetDefaultBrickStyle(Graph, bsGroupRow)
            Else
                Dim obj As AppearanceObject = CType(View, GridView).GetLevelStyle(intLevel, True)
                Dim bs As New BrickStyle(bsGroupRow.Sides, bsGroupRow.BorderWidth, obj.BorderColor, obj.BackColor, obj.ForeColor, obj.Font, bsGroupRow.StringFormat)
                bs.TextAlignment = Native.TextAlignmentConverter.ToTextAlignment(obj.TextOptions.HAlignment, obj.TextOptions.VAlignment)
                SetDefaultBrickStyle(Graph, bs)
            End If

            ' Text comes from agxGetGroupRowText, which leaves out the image marker while
            ' printing; the cast needs the grouped column to be a ReportColumn, which
            ' CreateColumnCollection provides.
            Dim s As String = CType(View, agxXtraGridRptView).agxGetGroupRowText(intRowHandle, CType(View.GroupedColumns(intLevel), agxXtraGridRptView.ReportColumn))
            DrawTextBrick(Graph, s, rc)
            ' Advancing Y places the next printed row below this one.
            Me.Y += rc.Height
        End Sub
    End Class

#End Region


    ''' <summary>
    ''' Band collection that creates ReportBand items and adds exactly one band when constructed,
    ''' the title band that holds every report column. CreateBands returns this type, and the view's
    ''' TitleBand property casts on that basis.
    ''' </summary>
    Public Class ReportBandCollection
        Inherits GridBandCollection

        Private mobjTitleBand As ReportBand

        Public ReadOnly Property TitleBand() As ReportBand
            Get
                Return mobjTitleBand
            End Get
        End Property

        Public Overrides Function CreateBand() As DevExpress.XtraGrid.Views.BandedGrid.GridBand
            Return New ReportBand()
        End Function

        Public Sub New(view As agxXtraGridRptView, ownerBand As GridBand)
            MyBase.New(view, ownerBand)
            ' Add goes through CreateBand, so the new band is a ReportBand and the cast holds.
            mobjTitleBand = CType(Me.Add(), ReportBand)
        End Sub
    End Class

    ''' <summary>
    ''' The title band, which also carries the saved column layout for the report type and can write
    ''' it back or reapply it.
    ''' </summary>
    Public Class ReportBand
        Inherits GridBand

        ''' <summary>
        ''' Saved layout set by the view's main constructor; it stays Nothing with the grid-only
        ''' constructor, and RestoreColumnSettings then does nothing.
        ''' </summary>
        Private mdicColumnSettings As Dictionary(Of String, clsGXReportColumnSettings)
        Public Property ColumnSettings As Dictionary(Of String, clsGXReportColumnSettings)
            Set(value As Dictionary(Of String, clsGXReportColumnSettings))
                mdicColumnSettings = value
            End Set
            Get
                Return mdicColumnSettings
            End Get
        End Property
        ''' <summary>
        ''' Fixes the band in place: no hot-tracking, moving or pressing, and it is kept out of the
        ''' customization form.
        ''' </summary>
        Protected Overrides Function CreateOptionsBand() As OptionsBand
            Dim objOptions As OptionsBand = MyBase.CreateOptionsBand
            objOptions.AllowHotTrack = False
            objOptions.AllowMove = False
            objOptions.AllowPress = False
            objOptions.ShowInCustomizationForm = False
            Return objOptions
        End Function

        ''' <summary>
        ''' Replaces the stored layout for the report type. Inside one transaction it deletes the
        ''' old settings, inserts one row per column that has a field name, and commits only after
        ''' the loop. Any exception in that block goes to SetError and ShowError, and the commit
        ''' line is then not reached.
        ''' </summary>
        Public Sub SaveColumnSettings()
            ' Nothing is saved without a database connection or when the data source isn't a
            ' DataView. The table must be an IAEReportTable, since the cast sits outside the Try.
            If utlGXDatabase.IsConnected Then
                Dim dv As DataView = TryCast(View.DataSource, DataView)
                If dv IsNot Nothing Then
                    Dim dt As dsReports.IAEReportTable = CType(dv.Table, dsReports.IAEReportTable)
                    Try
                        Using tran As clsDbTransaction = Connection.CreateTransaction
                            prvGXReportColumnSettings.DeleteSettingsForReportType(dt.ReportType)
                            With Columns
                                Dim col As BandedGridColumn
                                For i As Integer = 0 To .Count - 1
                                    col = .Item(i)
                                    ' Columns with an empty field name, such as ones made by the
                                    ' parameterless ReportColumn constructor, aren't stored.
                                    If col.FieldName.Length > 0 Then
                                        Dim objSettings As New clsGXReportColumnSettings
                                        objSettings.ReportType = CInt(dt.ReportType)
                                        objSettings.ColumnName = col.FieldName
                                        objSettings.IsVisible = col.Visible
                                        ' The stored index is the column's position in the band's
                                        ' Columns collection, hidden columns included, and not its
                                        ' VisibleIndex; RestoreColumnSettings moves columns back
                                        ' to that same position.
                                        objSettings.VisibleIndex = i
                                        prvGXReportColumnSettings.Insert(objSettings)
                                    End If
                                Next
                            End With
                            tran.Commit()
                        End Using
                    Catch ex As Exception
                        SetError(ex, -1, "", "", "")
                        ShowError()
                    End Try
                End If
            End If
        End Sub

        ''' <summary>
        ''' Reapplies a saved layout: each setting whose field name matches a column in the band
        ''' moves that column to the saved position and sets its visibility, and settings with no
        ''' matching column are skipped.
        ''' </summary>
        Public Sub RestoreColumnSettings()
            If mdicColumnSettings IsNot Nothing Then
                ' A layout whose saved indexes are all 0 is ignored, so settings with only one
                ' column stored at position 0 leave the default order and visibility alone.
                If mdicColumnSettings.Any(Function(X) X.Value.VisibleIndex > 0) Then
                    For Each objSetting As clsGXReportColumnSettings In mdicColumnSettings.Values
                        Dim objCol As BandedGridColumn = Columns.Cast(Of BandedGridColumn).FirstOrDefault(Function(X) X.FieldName = objSetting.ColumnName)
                        If objCol IsNot Nothing Then
                            ' Settings apply in dictionary order, so a later MoveTo can shift
                            ' columns already placed; moving a column to 2 pushes the column that
                            ' was at 2 to 3.
                            Columns.MoveTo(objSetting.VisibleIndex, objCol)
                            objCol.Visible = objSetting.IsVisible
                        End If
                    Next
                End If
            End If
        End Sub

        Public Sub New()

        End Sub

    End Class

    ''' <summary>
    ''' Column collection that creates ReportColumn items, so every column in the view is a
    ''' ReportColumn, which the casts in the event handlers and properties rely on.
    ''' </summary>
    Public Class ReportColumnCollection
        Inherits BandedGridColumnCollection

        ''' <summary>
        ''' Looks up the column whose field name equals the DataColumn's ColumnName;
        ''' agxSetGroupable, agxSetHidden, agxSummary, agxSetCustomSort and agxGroupOn use it.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(dc As DataColumn) As ReportColumn
            Get
                Return CType(MyBase.Item(dc.ColumnName), ReportColumn)
            End Get
        End Property

        Protected Overrides Function CreateColumn() As GridColumn
            Return New ReportColumn()
        End Function
        Public Sub New(view As ColumnView)
            MyBase.New(view)
        End Sub
    End Class

    ''' <summary>
    ''' Banded column carrying report settings that the view's handlers read: a running-balance
    ''' source, a grouping sequence, a hidden flag, and custom summary and sort functions.
    ''' </summary>
    Public Class ReportColumn
        Inherits BandedGridColumn


        ''' <summary>
        ''' Set by agxSetHidden; StartGrouping hides any column with this flag that has become
        ''' visible again.
        ''' </summary>
        Private mblnHidden As Boolean = False

        ''' <summary>
        ''' When set, the column is unbound and CustomUnboundColumnData fills it with a cumulative
        ''' sum of Item1's values; Item2 says whether the sum restarts at each change of the
        ''' innermost group value.
        ''' </summary>
        Private mobjRunningBalance As Tuple(Of DataColumn, Boolean) = Nothing
        ''' <summary>
        ''' Columns grouped together by agxGroupOn. Nothing means the column isn't groupable. An
        ''' empty list makes it groupable with no grouping, and a one-item list naming another
        ''' column makes agxGetGroupRowText show this column's caption and value for that group.
        ''' </summary>
        Private mlstGroupSequence As List(Of DataColumn) = Nothing
        Private mfncCustomSummary As CustomSummaryDelegate
        Private mfncCustomSort As CustomSortDelegate
        Public ReadOnly Property RunningBalance As Tuple(Of DataColumn, Boolean)
            Get
                Return mobjRunningBalance
            End Get
        End Property

        Public Property Hidden As Boolean
            Set(value As Boolean)
                mblnHidden = value
            End Set
            Get
                Return mblnHidden
            End Get
        End Property
        Public Property GroupSequence As List(Of DataColumn)
            Get
                Return mlstGroupSequence
            End Get
            Set(value As List(Of DataColumn))
                mlstGroupSequence = value
            End Set
        End Property
        ''' <summary>
        ''' Set through agxSummary and called by CustomSummaryCalculate when a group summary on this
        ''' field finalizes.
        ''' </summary>
        Public Property CustomSummary As CustomSummaryDelegate
            Get
                Return mfncCustomSummary
            End Get
            Set(value As CustomSummaryDelegate)
                mfncCustomSummary = value
            End Set
        End Property

        ''' <summary>
        ''' Setting a function switches the column to custom sort mode so the grid raises
        ''' CustomColumnSort for it; setting Nothing only returns the column to default sort mode.
        ''' </summary>
        Public Property CustomSort As CustomSortDelegate
            Get
                Return mfncCustomSort
            End Get
            Set(value As CustomSortDelegate)
                If value IsNot Nothing Then
                    mfncCustomSort = value
                    Me.SortMode = ColumnSortMode.Custom
                Else
                    Me.SortMode = ColumnSortMode.Default
                End If
            End Set
        End Property


        Public Overrides Property Visible As Boolean
            Get
                Return MyBase.Visible
            End Get
            Set(value As Boolean)
                MyBase.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' Form used by CreateColumn: empty field name and caption with the plain string style.
        ''' </summary>
        Public Sub New()
            Me.Init(String.Empty, String.Empty, enmStyle.iString, Nothing)
        End Sub
        Public Sub New(strFieldName As String, strCaption As String, intStyle As enmStyle, Optional objRunBal As Tuple(Of DataColumn, Boolean) = Nothing)
            Me.Init(strFieldName, strCaption, intStyle, objRunBal)
        End Sub


        ''' <summary>
        ''' Copies a shared Style onto the cell appearance and display format, setting each Use flag
        ''' so the column's value wins over the view's appearance. mdicStyles must already be filled
        ''' by InitStyles, or the lookup fails.
        ''' </summary>
        Private Sub Init(strFieldName As String, strCaption As String, intStyle As enmStyle, objRunBal As Tuple(Of DataColumn, Boolean))
            Dim objStyle As Style = mdicStyles(intStyle)
            Me.FieldName = strFieldName
            Caption = strCaption

            Visible = True

            AppearanceCell.Options.UseFont = True
            AppearanceCell.Font = objStyle.Font

            AppearanceCell.Options.UseForeColor = True
            AppearanceCell.ForeColor = objStyle.ForeColor

            AppearanceCell.Options.UseBackColor = True
            AppearanceCell.BackColor = objStyle.BackColor

            AppearanceCell.Options.UseTextOptions = True
            AppearanceCell.TextOptions.HAlignment = objStyle.Text.HAlignment
            AppearanceCell.TextOptions.VAlignment = objStyle.Text.VAlignment
            AppearanceCell.TextOptions.WordWrap = objStyle.Text.WordWrap
            AppearanceCell.TextOptions.Trimming = objStyle.Text.Trimming

            DisplayFormat.Format = objStyle.Format.Format
            DisplayFormat.FormatType = objStyle.Format.FormatType
            DisplayFormat.FormatString = objStyle.Format.FormatString

            ' A column without a caption hides its header text and is kept out of the
            ' customization form.
            If strCaption.Length = 0 Then
                OptionsColumn.ShowCaption = False
                OptionsColumn.ShowInCustomizationForm = False
            End If

            ' Only running-balance columns become unbound, typed from the style's DataType:
            ' iCurrency gives Decimal, iDate gives DateTime, and types not listed fall back to
            ' Object.
            If objRunBal IsNot Nothing Then
                mobjRunningBalance = objRunBal

                If objStyle.DataType Is GetType(String) Then
                    UnboundType = UnboundColumnType.String
                ElseIf objStyle.DataType Is GetType(Decimal) Then
                    UnboundType = UnboundColumnType.Decimal
                ElseIf objStyle.DataType Is GetType(Integer) Then
                    UnboundType = UnboundColumnType.Integer
                ElseIf objStyle.DataType Is GetType(Date) Then
                    UnboundType = UnboundColumnType.DateTime
                ElseIf objStyle.DataType Is GetType(Boolean) Then
                    UnboundType = UnboundColumnType.Boolean
                Else
                    UnboundType = UnboundColumnType.Object
                End If

            End If

        End Sub

        ''' <summary>
        ''' True only when the sequence's column names equal lst in the same order and count; a
        ''' sequence A then B matches {"A","B"} but not {"B","A"} or {"A"}.
        ''' </summary>
        Public Function HasGroupSequence(lst As IEnumerable(Of String)) As Boolean
            If GroupSequence IsNot Nothing Then
                Return GroupSequence.Select(Function(dc As DataColumn) dc.ColumnName).SequenceEqual(lst)
            Else
                Return False
            End If
        End Function
    End Class

    ''' <summary>
    ''' Default look returned by CreateAppearances: bold, centred, wrapped band and column headers
    ''' on light steel blue, control-coloured grid lines, bold blue group rows and group footers,
    ''' and a bold total footer.
    ''' </summary>
    Public Class ReportAppearances
        Inherits BandedViewAppearances
        Public Sub New(view As agxXtraGridRptView)
            MyBase.New(view)

            With Me.BandPanel
                .Options.UseFont = True
                .Font = .Font.GetBold()
                .Options.UseTextOptions = True
                .TextOptions.HAlignment = HorzAlignment.Center
                .TextOptions.WordWrap = WordWrap.Wrap
                .Options.UseForeColor = True
                .ForeColor = Color.Black
                .Options.UseBackColor = True
                .BackColor = Color.LightSteelBlue
                .Options.UseBorderColor = True
                .BorderColor = Color.LightSteelBlue
            End With

            With Me.HeaderPanel
                .Options.UseFont = True
                .Font = .Font.GetBold()
                .Options.UseTextOptions = True
                .TextOptions.HAlignment = HorzAlignment.Center
                ' Captions sit at the bottom of the header, so wrapped captions with different
                ' line counts line up on their last line.
                .TextOptions.VAlignment = VertAlignment.Bottom
                .TextOptions.WordWrap = WordWrap.Wrap
                .Options.UseForeColor = True
                .ForeColor = Color.Black
                .Options.UseBackColor = True
                .BackColor = Color.LightSteelBlue
                .Options.UseBorderColor = True
                .BorderColor = Color.LightSteelBlue
            End With

            With Me.HorzLine
                .Options.UseBackColor = True
                .BackColor = SystemColors.Control
            End With

            With Me.VertLine
                .Options.UseBackColor = True
                .BackColor = SystemColors.Control
            End With

            With Me.GroupRow
                .Options.UseFont = True
                .Font = .Font.GetBold()
                .Options.UseForeColor = True
                .ForeColor = Color.Blue
                .Options.UseBackColor = True
                .BackColor = SystemColors.ControlLight
            End With

            With Me.GroupFooter
                .Options.UseFont = True
                .Font = .Font.GetBold()
                .Options.UseForeColor = True
                .ForeColor = Color.Blue
                .Options.UseBorderColor = True
                .BorderColor = Color.Transparent
            End With

            With Me.FooterPanel
                .Options.UseFont = True
                .Font = .Font.GetBold()
                .Options.UseBackColor = True
                .BackColor = SystemColors.ControlLight
                .Options.UseBorderColor = True
                .BorderColor = Color.Transparent
            End With
        End Sub
    End Class

    ''' <summary>
    ''' Loads the saved layout for the report type before binding the table, so it is ready for
    ''' PopulateColumns. The band caption gets the report date, the company name from the business
    ''' settings, and the given title.
    ''' </summary>
    Public Sub New(grid As DevExpress.XtraGrid.GridControl, strTitle As String, dt As dsReports.IAEReportTable)
        MyBase.New(grid)
        Me.TitleBand.ColumnSettings = prvGXReportColumnSettings.GetSettingsForReportType(dt.ReportType)
        Me.Init(CType(dt, DataTable))
        InitBand(ReportDate, mgrGXBusinessInformation.Settings().CompanyName, strTitle)
    End Sub
    ''' <summary>
    ''' Form used by Registrator: binds an empty table and captions the band with the current date
    ''' and time and an empty business and title.
    ''' </summary>
    Public Sub New(grid As DevExpress.XtraGrid.GridControl)
        MyBase.New(grid)
        Me.Init(New DataTable)
        InitBand(Date.Now.ToString, String.Empty, String.Empty)

    End Sub


    ''' <summary>
    ''' Sets the fixed look, fills the shared style table, then makes this view the grid's main view
    ''' and binds the table. InitStyles has to run here, before any ReportColumn is constructed.
    ''' </summary>
    Private Sub Init(dt As DataTable)
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PaintStyleName = "MixedXP"
        Me.FocusRectStyle = DrawFocusRectStyle.None
        Me.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        InitStyles()
        ' Making this view the main view before setting the data source means the table is shown
        ' through this view.
        Me.GridControl.MainView = Me
        Me.GridControl.DataSource = dt
    End Sub

    ''' <summary>
    ''' Stores the three title parts and joins them into a three-line band caption. With an empty
    ''' business and title, the caption is the date followed by two line breaks.
    ''' CustomDrawBandHeader clears the caption and draws the parts itself.
    ''' </summary>
    Private Sub InitBand(strDate As String, strBusiness As String, strTitle As String)
        mstrDate = strDate
        mstrBusiness = strBusiness
        mstrTitle = strTitle

        Me.TitleBand.Caption = mstrDate & vbCrLf & mstrBusiness & vbCrLf & mstrTitle
    End Sub

    ''' <summary>
    ''' Pairs with agxEndUpdate; every call needs a matching end call.
    ''' </summary>
    Public Sub agxBeginUpdate()
        Me.BeginUpdate()
    End Sub


    ''' <summary>
    ''' Best-fits column widths before ending the update, so each batch of changes ends with widths
    ''' sized to the content.
    ''' </summary>
    Public Sub agxEndUpdate()
        Me.BestFitColumns()
        Me.EndUpdate()
    End Sub
    ''' <summary>
    ''' For a DataView source, adds one ReportColumn per table column to the title band, using the
    ''' column's caption and the style from GetStyle, then reapplies the saved layout. Any other
    ''' source uses the base population.
    ''' </summary>
    Public Overrides Sub PopulateColumns()
        Dim dv As DataView = TryCast(Me.DataSource, DataView)
        If dv IsNot Nothing Then
            agxBeginUpdate()
            For Each dc As DataColumn In dv.Table.Columns
                Me.TitleBand.Columns.Add(New ReportColumn(dc.ColumnName, dc.Caption, dc.GetStyle))
            Next
            Me.TitleBand.RestoreColumnSettings()
            agxEndUpdate()
        Else
            MyBase.PopulateColumns()
        End If
    End Sub
    ''' <summary>
    ''' Adds an unbound column showing a running total of dcSourceColumn, restarting at each
    ''' innermost group when blnPerGroup is True. Sorting and grouping on it are turned off because
    ''' its value depends on row order. The saved layout is reapplied so the new column takes its
    ''' stored position.
    ''' </summary>
    Public Sub agxAddRunningBalance(strFieldName As String, strCaption As String, intStyle As enmStyle, dcSourceColumn As DataColumn, Optional blnPerGroup As Boolean = True)
        'source column for unbound column
        'style for unbound column
        agxBeginUpdate()
        Dim col As New ReportColumn(strFieldName, strCaption, intStyle, New Tuple(Of DataColumn, Boolean)(dcSourceColumn, blnPerGroup))
        col.OptionsColumn.AllowSort = DefaultBoolean.False
        col.OptionsColumn.AllowGroup = DefaultBoolean.False
        Me.TitleBand.Columns.Add(col)
        Me.TitleBand.RestoreColumnSettings()
        agxEndUpdate()
    End Sub

    ''' <summary>
    ''' Columns that agxSetGroupable has marked, in Columns order.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property agxGroupableColumns As IList(Of ReportColumn)
        Get
            Return (From X As ReportColumn In Me.Columns.Cast(Of ReportColumn)()
                    Where X.GroupSequence IsNot Nothing).ToList
        End Get
    End Property

    ''' <summary>
    ''' With no extra arguments VB passes an empty array, so the column groups on itself. An
    ''' explicit Nothing gives an empty sequence, which agxGroupOn treats as no grouping. Otherwise
    ''' the listed columns are grouped in order: (dcTotal, dcRegion, dcBranch) groups by region,
    ''' then branch.
    ''' </summary>
    Public Sub agxSetGroupable(dc As DataColumn, ParamArray astrGroupOnColumns() As DataColumn)
        'this is used to specify the columns that are groupable, or just one column that is groupable
        With Me.Columns.Item(dc)
            If astrGroupOnColumns Is Nothing Then
                .GroupSequence = New List(Of DataColumn)
            Else
                If astrGroupOnColumns.Length = 0 Then
                    .GroupSequence = {dc}.ToList
                Else
                    .GroupSequence = astrGroupOnColumns.ToList
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Hides the column, keeps it out of the customization form, and sets Hidden so StartGrouping
    ''' hides it again if grouping shows it.
    ''' </summary>
    Public Sub agxSetHidden(dc As DataColumn)
        'this is used when the user wants to select columns
        With Me.Columns.Item(dc)
            .Hidden = True
            .Visible = False
            .OptionsColumn.ShowInCustomizationForm = False
        End With
    End Sub
    ''' <summary>
    ''' Undoes agxSetHidden for every column, but the columns stay out of the customization form.
    ''' </summary>
    Public Sub agxSetAllVisible()
        For Each rc As ReportColumn In Me.Columns
            rc.Visible = True
            rc.Hidden = False
            rc.OptionsColumn.ShowInCustomizationForm = False
        Next
    End Sub
    ''' <summary>
    ''' Stores a drill-down object for one cell, keyed by agxCell so lookups match the same DataRow
    ''' and GridColumn instances. An existing entry is updated rather than added twice. A row or
    ''' column of Nothing yields no cell, and nothing is stored.
    ''' </summary>
    Public Sub agxSetDrillDown(dr As DataRow, dc As DataColumn, obj As clsDrillDown)
        Dim objCell As agxCell = agxCell.CreateCell(dr, Me.Columns.Item(dc.ColumnName))
        If objCell IsNot Nothing Then
            If mdicMetaData.ContainsKey(objCell) AndAlso mdicMetaData(objCell) IsNot Nothing Then
                mdicMetaData(objCell).DrillDown = obj
            Else
                mdicMetaData.Add(objCell, New clsMetaData With {.DrillDown = obj})

            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a format condition on the column; RowCellStyle merges its appearance into matching
    ''' cells. For example, Greater with objVal1 of 0 applies objAppearance to positive values.
    ''' </summary>
    Public Sub agxSetConditionalFormat(objAppearance As AppearanceObject, dc As DataColumn, intCondition As FormatConditionEnum, objVal1 As Object, Optional objVal2 As Object = Nothing)

        ' Create a StyleFormatCondition object. 
        Dim objFormat As New StyleFormatCondition()
        objFormat.Column = Columns.Item(dc.ColumnName)
        objFormat.Condition = intCondition
        objFormat.Value1 = objVal1
        objFormat.Value2 = objVal2
        ' Assign copies the appearance settings into the condition's own appearance object.
        objFormat.Appearance.Assign(objAppearance)
        Me.FormatConditions.Add(objFormat)
    End Sub


    ''' <summary>
    ''' Per-cell extras keyed by agxCell, which compares by DataRow and GridColumn reference;
    ''' written by agxSetDrillDown and read by CellHasDrillDown, RowCellStyle and RaiseRowCellClick.
    ''' </summary>
    Private mdicMetaData As New Dictionary(Of agxCell, clsMetaData)


#Region "Characteristics relating to groups and sorting by columns."

    ''' <summary>
    ''' First column, in Columns order, whose GroupSequence equals the current grouped columns'
    ''' field names in order; Nothing when the current grouping matches no set sequence.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property agxGroupColumn() As ReportColumn
        Get
            Dim lstGroupName As List(Of String) = (From gc As GridColumn _
                                                   In Me.GroupedColumns _
                                                    Select gc.FieldName).ToList

            For Each c As ReportColumn In Columns
                If c.GroupSequence IsNot Nothing Then
                    If c.HasGroupSequence(lstGroupName) Then
                        Return c
                    End If
                End If
            Next
            Return Nothing
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Re-exposes the base collection as ReportColumnCollection, valid because
    ''' CreateColumnCollection builds that type, and gives callers the DataColumn indexer.
    ''' </summary>
    Public Shadows ReadOnly Property Columns As ReportColumnCollection
        Get
            Return CType(MyBase.Columns, ReportColumnCollection)
        End Get
    End Property


    ''' <summary>
    ''' A dc of Nothing passes Nothing on, which clears grouping.
    ''' </summary>
    Public Sub agxGroupOn(dc As DataColumn)
        Dim col As ReportColumn = Nothing
        If dc IsNot Nothing Then
            col = Me.Columns.Item(dc)
        End If
        Me.agxGroupOn(col)
    End Sub
    ''' <summary>
    ''' Regroups on the column's sequence while keeping the current sort and column visibility. It
    ''' records both, clears grouping, groups each sequence column in order, and reinserts the old
    ''' sorts after the group columns. Visibility is restored inside one update, then the grouped
    ''' columns are recorded.
    ''' </summary>
    Public Sub agxGroupOn(colGroup As ReportColumn)
        '======= Start: Group on this column(group by), and set up group sort columns, if specified============
        Me.BeginUpdate()

        ' The sort list is copied first because grouping changes SortInfo.
        Dim lstSortInfo As New List(Of Tuple(Of GridColumn, ColumnSortOrder))
        For Each objSortInfo As GridColumnSortInfo In Me.SortInfo
            lstSortInfo.Add(New Tuple(Of GridColumn, ColumnSortOrder)(objSortInfo.Column, objSortInfo.SortOrder))
        Next

        ' Visibility is recorded because agxOptionsView hides grouped columns, so grouping and
        ' ungrouping can change which columns show.
        Dim dicVisibility As New Dictionary(Of GridColumn, Boolean)
        For Each objColumn As GridColumn In Me.Columns
            dicVisibility(objColumn) = objColumn.Visible
        Next

        Me.ClearGrouping()

        If colGroup IsNot Nothing Then
            If colGroup.GroupSequence IsNot Nothing Then
                If colGroup.GroupSequence.Count > 0 Then
                    For Each dcGroup As DataColumn In colGroup.GroupSequence
                        ' The first sequence entry becomes the outer group level.
                        Me.Columns.Item(dcGroup.ColumnName).Group()
                    Next
                End If
            End If
        End If

        ' Old sorts go back in after the GroupCount group entries. Each is cleared first so Insert
        ' places it fresh, and the offset grows only when the column ends up sorted. With two
        ' group columns and old sorts A then B, A goes to position 2 and B to 3.
        Dim intSortIndex As Integer = 0
        For Each objSortInfo As Tuple(Of GridColumn, ColumnSortOrder) In lstSortInfo
            If objSortInfo.Item1.SortIndex >= 0 Then
                objSortInfo.Item1.SortIndex = -1
            End If
            Me.SortInfo.Insert(Me.GroupCount + intSortIndex, objSortInfo.Item1, objSortInfo.Item2)
            If objSortInfo.Item1.SortIndex >= 0 Then intSortIndex += 1
        Next

        'Restore column visibility.
        For Each kvp In dicVisibility
            ' Only columns whose visibility changed are written back.
            If kvp.Key.Visible <> kvp.Value Then
                kvp.Key.Visible = kvp.Value
            End If
        Next
        Me.EndUpdate()

        ' Runs after EndUpdate so it records each grouped column's final GroupIndex, which
        ' ColumnPositionChanged later restores.
        UpdateGroupedColumns()
    End Sub

    ''' <summary>
    ''' Clears all sorting, then sorts each given column in the one direction; an empty array only
    ''' clears sorting.
    ''' </summary>
    Public Sub agxSort(intSortOrder As ColumnSortOrder, ParamArray adc() As DataColumn)
        Me.ClearSorting()
        If adc.Length <> 0 Then
            For Each dc As DataColumn In adc
                Me.Columns(dc.ColumnName).SortOrder = intSortOrder
            Next
        End If
    End Sub

    ''' <summary>
    ''' The form the report grids call, with the order left out for ascending: VB takes no Optional
    ''' parameter beside a ParamArray, so the one or two columns come as optional parameters.
    ''' </summary>
    Public Sub agxSort(Optional intSortOrder As ColumnSortOrder = ColumnSortOrder.Ascending, Optional dc1 As DataColumn = Nothing, Optional dc2 As DataColumn = Nothing)
        ' Nothing columns are dropped, so agxSort() just clears sorting and agxSort(Ascending,
        ' dcA) sorts on dcA alone.
        agxSort(intSortOrder, (From dc In {dc1, dc2} Where dc IsNot Nothing).ToArray())
    End Sub

    ''' <summary>
    ''' Custom group summary: CustomSummaryCalculate calls it at the Finalize step with the group
    ''' row handle and field name, and its return becomes the group's total.
    ''' </summary>
    Public Delegate Function CustomSummaryDelegate(flx As agxXtraGridRptView, intGroupRowHandle As Integer, strFieldName As String) As Object
    ''' <summary>
    ''' Setting the function also puts the column in custom sort mode through the CustomSort setter.
    ''' </summary>
    Public Sub agxSetCustomSort(dc As DataColumn, fncCustomSort As CustomSortDelegate)
        Me.Columns.Item(dc).CustomSort = fncCustomSort
    End Sub
    ''' <summary>
    ''' Registers a Custom group summary whose value comes from fncCustomSummary.
    ''' </summary>
    Public Sub agxSummary(dc As DataColumn, fncCustomSummary As CustomSummaryDelegate)
        'ColumnNames are actually field names.
        agxSummary(dc, SummaryItemType.Custom, String.Empty, fncCustomSummary)
    End Sub

    Public Sub agxSummary(dc As DataColumn, enmType As SummaryItemType, Optional strFormat As String = "")
        'ColumnNames are actually field names.
        agxSummary(dc, enmType, strFormat, Nothing)
    End Sub

    ''' <summary>
    ''' Adds one group summary for the column, copies it onto the column's total footer, and turns
    ''' the footer on. It returns at once when ColumnHasSummaryType reports the column already has
    ''' that type, so repeated calls don't stack summaries.
    ''' </summary>
    Private Sub agxSummary(dc As DataColumn, enmType As SummaryItemType, strFormat As String, fncCustomSummary As CustomSummaryDelegate)
        If ColumnHasSummaryType(dc.ColumnName, enmType) Then Exit Sub
        Dim col As ReportColumn = Me.Columns.Item(dc)

        If fncCustomSummary IsNot Nothing Then
            col.CustomSummary = fncCustomSummary
        End If

        Dim objGroupSummary As GridGroupSummaryItem = Me.GroupSummary.Add(enmType, dc.ColumnName, col)

        With objGroupSummary
            ' An explicit strFormat wins. Otherwise the column's format string is wrapped as a
            ' composite item, so "#,###,###,###.00" becomes "{0:#,###,###,###.00}". With neither,
            ' the summary keeps its default format.
            If strFormat.Length > 0 Then
                .DisplayFormat = strFormat
            Else
                If col.DisplayFormat.FormatString.Length > 0 Then
                    .DisplayFormat = "{0:" & col.DisplayFormat.FormatString & "}"
                End If
            End If
        End With

        ' The footer summary copies the group summary's type, format, field and display format, so
        ' group and grand totals look alike.
        With col.SummaryItem
            .SummaryType = objGroupSummary.SummaryType
            .Format = objGroupSummary.Format
            .FieldName = objGroupSummary.FieldName
            .DisplayFormat = objGroupSummary.DisplayFormat
        End With
        OptionsView.ShowFooter = True
    End Sub

    ''' <summary>
    ''' Value of the first group summary on strFieldName for the group row, or Nothing when the
    ''' field has no group summary.
    ''' </summary>
    Public Function agxGetGroupSummaryValue(intGroupRowHandle As Integer, strFieldName As String) As Object
        Dim objGroupSummary As GridGroupSummaryItem = agxGetGroupSummary(strFieldName)
        If objGroupSummary IsNot Nothing Then
            Return GetGroupSummaryValue(intGroupRowHandle, objGroupSummary)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Linear search that returns the first summary for the field, even when agxSummary added more
    ''' than one type for it.
    ''' </summary>
    Private Function agxGetGroupSummary(strFieldName As String) As GridGroupSummaryItem
        For Each objGroupSummary As GridGroupSummaryItem In Me.GroupSummary
            If objGroupSummary.FieldName = strFieldName Then
                Return objGroupSummary
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Highest GroupIndex among grouped columns, or Nothing when ungrouped; with columns grouped at
    ''' 0 and 1 it returns 1.
    ''' </summary>
    Private Function agxMaxGroupLevel() As Integer?
        If GroupedColumns.Count = 0 Then Return Nothing
        Return (From X As GridColumn In GroupedColumns Select X.GroupIndex).Max
    End Function

    ''' <summary>
    ''' Each call collapses one more level, from the innermost outward, and once all are collapsed
    ''' the next call expands everything. With two levels after ExpandAllGroups: the first call
    ''' collapses level 1, the second collapses level 0 and leaves -1, and the third expands all and
    ''' resets to 1.
    ''' </summary>
    Public Sub agxCycleGroupExpansion()
        If Not mintGroupLevel.HasValue OrElse mintGroupLevel.Value < 0 Then
            ExpandAllGroups()
        Else
            Me.CollapseGroupLevel(mintGroupLevel.Value, True)
            mintGroupLevel -= 1
        End If
    End Sub

    ''' <summary>
    ''' Keeps the expansion cycle in step when everything is expanded by any caller.
    ''' </summary>
    Public Overrides Sub ExpandAllGroups()
        MyBase.ExpandAllGroups()
        mintGroupLevel = agxMaxGroupLevel()
    End Sub
    ''' <summary>
    ''' After a full collapse the next agxCycleGroupExpansion call expands everything.
    ''' </summary>
    Public Overrides Sub CollapseAllGroups()
        MyBase.CollapseAllGroups()
        mintGroupLevel = -1
    End Sub

    ''' <summary>
    ''' Sets every appearance and cell font to the default font size plus intAmount, keeping each
    ''' family and style. The size counts from the default rather than the current size, so
    ''' agxZoom(2) twice equals once. If the default size is 8.25, intAmount 2 gives 10.25.
    ''' </summary>
    Public Sub agxZoom(intAmount As Integer)
        agxBeginUpdate()
        For Each objStyle As AppearanceObject In Appearance
            objStyle.Font = New Font(objStyle.Font.FontFamily, AppearanceObject.DefaultFont.Size + intAmount, objStyle.Font.Style)
        Next
        For Each dc As GridColumn In Me.Columns
            dc.AppearanceCell.Font = New Font(dc.AppearanceCell.Font.FontFamily, AppearanceObject.DefaultFont.Size + intAmount, dc.AppearanceCell.Font.Style)
        Next
        agxEndUpdate()
    End Sub

    ''' <summary>
    ''' Layout is saved from the title band, which holds every report column.
    ''' </summary>
    Public Sub agxSaveColumnSettings()
        TitleBand.SaveColumnSettings()
    End Sub

    ''' <summary>
    ''' Pins band and column panel heights to their current layout (row height times row count), so
    ''' printing and export use the on-screen header heights; AfterPrint sets both back to -1, the
    ''' automatic height.
    ''' </summary>
    Private Sub BeforePrint()
        With CType(Me.GetViewInfo(), BandedGridViewInfo)
            Me.BandPanelRowHeight = .BandRowHeight * .BandRowCount
            Me.ColumnPanelRowHeight = .ColumnRowHeight * .ColumnPanelRowCount
        End With
    End Sub

    Private Sub AfterPrint()
        Me.BandPanelRowHeight = -1
        Me.ColumnPanelRowHeight = -1
    End Sub

    ''' <summary>
    ''' Builds a preview of the grid with business and title in the centre of the page header and
    ''' the date on the right, hides the listed preview commands, and shows the preview as a dialog.
    ''' The printing system and link are disposed when the dialog closes, and header heights stay
    ''' pinned until then.
    ''' </summary>
    Public Sub agxPrint()
        BeforePrint()
        Using ps As New PrintingSystem()
            ps.SetCommandVisibility(CType(7, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(24, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(5, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(62, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(63, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(4, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(10, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(12, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(11, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(23, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(22, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(26, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(9, PrintingSystemCommand), CommandVisibility.None)
            ps.SetCommandVisibility(CType(25, PrintingSystemCommand), CommandVisibility.None)

            Using link As New PrintableComponentLink(ps)
                link.Component = Me.GridControl
                With link.PageHeaderFooter.Header
                    .Content.Clear()
                    .Content.AddRange(New String() {String.Empty, mstrBusiness & vbCrLf & mstrTitle, mstrDate})
                    ' Page header uses the band panel's bold font, matching the on-screen title.
                    .Font = Me.Appearance.BandPanel.Font
                End With
                link.CreateDocument()
                link.ShowPreviewDialog()
            End Using
        End Using
        AfterPrint()
    End Sub

    ''' <summary>
    ''' Wraps OpenInExcel with BeforePrint and AfterPrint, so header heights stay pinned while it
    ''' runs.
    ''' </summary>
    Public Sub agxExport()
        BeforePrint()
        Me.OpenInExcel()
        AfterPrint()
    End Sub

    ''' <summary>
    ''' Builds group row text as caption, colon, value and group summary. If the grouped column has
    ''' no sequence of its own and some column's sequence is exactly this column, that column's
    ''' caption and its value in the group's first child row are shown. Grouping on an ID that a
    ''' name column lists as its one-item sequence shows the name. Otherwise the grouped column's
    ''' caption and group value are used.
    ''' </summary>
    Private Function agxGetGroupRowText(intRowHandle As Integer, colGroup As agxXtraGridRptView.ReportColumn) As String
        Dim strCaption As String = String.Empty
        Dim strValue As String = String.Empty
        Dim strText As String = String.Empty
        Dim blnGotSequence As Boolean = False

        If colGroup.GroupSequence Is Nothing Then
            For Each col As ReportColumn In Me.Columns
                If col.HasGroupSequence({colGroup.FieldName}) Then
                    strCaption = col.Caption
                    ' An empty group has no child row, so the value stays empty but the caption
                    ' still shows.
                    If Me.GetChildRowCount(intRowHandle) > 0 Then
                        strValue = Convert.ToString(Me.GetRowCellValue(Me.GetChildRowHandle(intRowHandle, 0), col))
                    End If
                    blnGotSequence = True
                    Exit For
                End If
            Next
        End If

        If Not blnGotSequence Then
            strCaption = colGroup.Caption
            strValue = Me.GetGroupRowValue(intRowHandle).ToString
        End If

        If strCaption.Length > 0 Then
            strText &= strCaption & ": "
        End If
        ' The [#image] marker places the group row image in the screen text; it's left out while
        ' printing.
        If Not Me.IsPrinting Then
            strText &= "[#image]"
        End If
        strText &= strValue

        ' Group summaries, if any, are appended after the value with a space.
        Dim strSummary As String = Me.GetGroupSummaryText(intRowHandle)
        If strSummary.Length > 0 Then
            strText &= " " & strSummary.ToString
        End If
        Return strText
    End Function

    ''' <summary>
    ''' Paints group rows with the text from agxGetGroupRowText and moves the expand button to 5
    ''' pixels right of the data bounds, offset by LeftCoord. The text is bold and underlined when
    ''' the grouped column is hidden and a child cell has a drill-down. Any exception leaves the
    ''' grid to paint the row itself.
    ''' </summary>
    Private Sub agxXtraGridRptView_CustomDrawGroupRow(sender As Object, e As RowObjectCustomDrawEventArgs) Handles Me.CustomDrawGroupRow
        Try
            Dim objInfo As GridGroupRowInfo = TryCast(e.Info, GridGroupRowInfo)
            If objInfo Is Nothing Then Exit Sub
            objInfo.GroupText = Me.agxGetGroupRowText(e.RowHandle, CType(objInfo.Column, ReportColumn))
            objInfo.ButtonBounds = New Rectangle(objInfo.DataBounds.X + LeftCoord + 5, objInfo.ButtonBounds.Y, objInfo.ButtonBounds.Width, objInfo.ButtonBounds.Height)
            If Not objInfo.Column.Visible Then
                If Me.GroupRowHasDrillDown(e.RowHandle, objInfo.Column) Then
                    e.Appearance.Font = e.Appearance.Font.GetBoldUnderline
                End If
            End If
            ' Background is filled before the painter draws the row, and Handled stops the grid's
            ' own painting.
            e.Appearance.DrawBackground(e.Cache, objInfo.Bounds)
            e.Painter.DrawObject(objInfo)
            e.Handled = True
        Catch ex As Exception
            e.Handled = False
        End Try
    End Sub

    ''' <summary>
    ''' Printing uses ReportPrintInfo so group rows print with the same text as on screen.
    ''' </summary>
    Protected Overrides Function CreatePrintInfoInstance(args As PrintInfoArgs) As BaseViewPrintInfo
        Return New ReportPrintInfo(args)
    End Function

    ''' <summary>
    ''' When grouping starts, re-hides columns marked Hidden that grouping made visible and resets
    ''' the expansion cycle to the deepest level. Group footers show for expanded groups only while
    ''' something is grouped.
    ''' </summary>
    Private Sub agxXtraGridRptView_StartGrouping(sender As Object, e As EventArgs) Handles Me.StartGrouping
        For Each col As ReportColumn In Me.Columns
            If col.Hidden And col.Visible Then
                col.Visible = False
            End If
        Next
        mintGroupLevel = agxMaxGroupLevel()
        OptionsView.GroupFooterShowMode = If(Me.GroupCount > 0, DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded, DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden)

    End Sub


    ''' <summary>
    ''' Grouped columns as of the last UpdateGroupedColumns, each with its GroupIndex saved in Tag.
    ''' </summary>
    Private mlstGroupedColumns As New List(Of GridColumn)
    ''' <summary>
    ''' Overwrites Tag with the GroupIndex, so grouped columns can't use Tag for anything else.
    ''' </summary>
    Private Sub UpdateGroupedColumns()
        mlstGroupedColumns.Clear()
        For Each col As GridColumn In Me.GroupedColumns
            col.Tag = col.GroupIndex
            mlstGroupedColumns.Add(col)
        Next
    End Sub

    ''' <summary>
    ''' When column positions change, each recorded column is set back to its saved GroupIndex and
    ''' the record is refreshed, so the group order set by agxGroupOn survives.
    ''' </summary>
    Private Sub agxXtraGridRptView_ColumnPositionChanged(sender As Object, e As EventArgs) Handles Me.ColumnPositionChanged
        Me.BeginUpdate()
        For Each col As GridColumn In mlstGroupedColumns
            col.GroupIndex = CInt(col.Tag)
        Next
        UpdateGroupedColumns()
        Me.EndUpdate()
    End Sub

    ''' <summary>
    ''' Supplies running balances. For the requested row it sums the source column over row handles
    ''' 0 to that row's handle, skipping DBNull. When per group, it restarts at zero whenever the
    ''' innermost grouped value changes. Values 5, 3, 2 in rows 0 to 2 give 5, 8, 10 ungrouped, and
    ''' 5, 8, 2 with a group break before row 2.
    ''' </summary>
    Private Sub agxXtraGridRptView_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles Me.CustomUnboundColumnData
        If e.IsGetData Then
            If CType(e.Column, agxXtraGridRptView.ReportColumn).RunningBalance IsNot Nothing Then
                ' Skipped when the column is bound to data.
                If e.Column.UnboundType = UnboundColumnType.Bound Then Exit Sub

                Dim intRowHandle As Integer = Me.GetRowHandle(e.ListSourceRowIndex)

                Dim objSourceCol As Tuple(Of DataColumn, Boolean) = CType(e.Column, ReportColumn).RunningBalance

                Dim colGroup As GridColumn = Nothing
                Dim objGroupValue As Object = Nothing
                If GroupedColumns.Count > 0 Then
                    ' The innermost grouped column is the last one in GroupedColumns.
                    colGroup = GroupedColumns.Item(GroupedColumns.Count - 1)
                End If

                Dim decBalance As Decimal = 0D
                For i As Integer = 0 To intRowHandle
                    Dim objDBNullVal As Object
                    ' The reset applies only when grouped and Item2 is True; row 0 always resets,
                    ' since objGroupValue starts as Nothing.
                    If colGroup IsNot Nothing And objSourceCol.Item2 Then
                        Dim objThisVal As Object = Me.GetRowCellValue(i, colGroup)
                        If Not objThisVal.Equals(objGroupValue) Then decBalance = 0D
                        objGroupValue = objThisVal
                    End If

                    objDBNullVal = Me.GetRowCellValue(i, Me.Columns.Item(objSourceCol.Item1.ColumnName))

                    If Not IsDBNull(objDBNullVal) Then
                        decBalance += CDec(objDBNullVal)
                    End If
                Next
                ' The balance is returned as Decimal whatever the column's unbound type.
                e.Value = decBalance
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles only the Finalize step of group summaries: the column's CustomSummary function
    ''' supplies the total from the group row handle. Other steps and total footer summaries are
    ''' left to the grid.
    ''' </summary>
    Private Sub agxXtraGridRptView_CustomSummaryCalculate(sender As Object, e As DevExpress.Data.CustomSummaryEventArgs) Handles Me.CustomSummaryCalculate
        If e.SummaryProcess = CustomSummaryProcess.Finalize Then
            Dim objItem As GridSummaryItem = CType(e.Item, GridSummaryItem)
            Dim col As ReportColumn = CType(Me.Columns.Item(objItem.FieldName), ReportColumn)
            If e.IsGroupSummary Then
                If col.CustomSummary IsNot Nothing Then e.TotalValue = col.CustomSummary.Invoke(Me, e.GroupRowHandle, objItem.FieldName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raised for columns in custom sort mode, which the CustomSort setter enables; a negative
    ''' result puts Value1 before Value2.
    ''' </summary>
    Private Sub agxXtraGridRptView_CustomColumnSort(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnSortEventArgs) Handles Me.CustomColumnSort
        Dim col As ReportColumn = CType(e.Column, ReportColumn)
        e.Result = col.CustomSort.Invoke(e.Value1, e.Value2)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The band collection creates the title band as soon as the view is built.
    ''' </summary>
    Protected Overrides Function CreateBands() As DevExpress.XtraGrid.Views.BandedGrid.GridBandCollection
        Return New ReportBandCollection(Me, Nothing)
    End Function

    ''' <summary>
    ''' The single band created by ReportBandCollection; every report column lives in it.
    ''' </summary>
    Private ReadOnly Property TitleBand() As ReportBand
        Get
            Return CType(Me.Bands, ReportBandCollection).TitleBand
        End Get
    End Property

    ''' <summary>
    ''' Paints the title band with an empty caption, then draws the date right-aligned on the first
    ''' line and the business and title on the next two lines. When the band is wider than the
    ''' client area, the rectangle starts LeftCoord past the caption's left edge and is narrowed by
    ''' twice that start, to fit the visible part. Any exception falls back to default painting.
    ''' </summary>
    Private Sub agxXtraGridRptView_CustomDrawBandHeader(sender As Object, e As BandHeaderCustomDrawEventArgs) Handles Me.CustomDrawBandHeader
        If e.Band Is Me.TitleBand Then
            Try
                e.Info.Caption = String.Empty
                e.Painter.DrawObject(e.Info)
                Dim rec As Rectangle
                If e.Info.Bounds.Width > CType(Me.ViewInfo, GridViewInfo).ClientBounds.Width Then
                    Dim intX As Integer = e.Info.CaptionRect.X + Me.LeftCoord
                    rec = New Rectangle(intX, e.Info.CaptionRect.Y, e.Info.CalcRectangle(CType(Me.ViewInfo, GridViewInfo).ClientBounds).Width - intX * 2, e.Info.CaptionRect.Height)
                Else
                    rec = e.Info.CaptionRect
                End If
                ' The format is cloned so the alignment change doesn't alter the appearance's own
                ' StringFormat.
                Dim sf As StringFormat = CType(e.Appearance.GetStringFormat.Clone, StringFormat)
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Near


                e.Painter.DrawCaption(e.Info, Me.mstrDate, e.Appearance.Font, e.Appearance.GetForeBrush(e.Cache), rec, sf)
                ' The leading line break puts business and title below the date line, in the
                ' band's own alignment.
                e.Painter.DrawCaption(e.Info, vbCrLf & Me.mstrBusiness & vbCrLf & Me.mstrTitle, e.Appearance.Font, e.Appearance.GetForeBrush(e.Cache), rec, e.Appearance.GetStringFormat)
                e.Handled = True
            Catch ex As Exception
                e.Handled = False
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Horizontal scrolling changes where the title text is drawn, so the band header is repainted.
    ''' </summary>
    Private Sub agxXtraGridRptView_LeftCoordChanged(sender As Object, e As EventArgs) Handles Me.LeftCoordChanged
        Me.InvalidateBandHeader(Nothing)
    End Sub

    Protected Overrides Function CreateColumnCollection() As GridColumnCollection
        Return New ReportColumnCollection(Me)
    End Function

    ''' <summary>
    ''' For the column menu, records whether the click was on a group row or a footer and hooks
    ''' SummaryMenuItem_Click on each enabled item. For the summary menu, hides the item tagged with
    ''' one GridStringId value always, and the item tagged with another only while the group panel
    ''' is hidden.
    ''' </summary>
    Private Sub agxXtraGridRptView_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles Me.PopupMenuShowing
        Select Case e.MenuType
            Case GridMenuType.Column
                Dim objMenu As DXSubMenuItem = CType(e.Menu, DXSubMenuItem)
                For Each objItem As DXMenuItem In objMenu.Items
                    If objItem.Enabled Then
                        If Me.IsGroupRow(e.HitInfo.RowHandle) Then
                            mobjGroupMenuColumn = e.HitInfo.Column
                            mobjFooterMenuColumn = Nothing
                        Else
                            mobjGroupMenuColumn = Nothing
                            mobjFooterMenuColumn = e.HitInfo.Column
                        End If
                        ' Each enabled item gets the handler, which removes itself from the item
                        ' that is clicked.
                        AddHandler objItem.Click, AddressOf SummaryMenuItem_Click
                    End If
                Next

            Case GridMenuType.Summary
                Dim objMenu As DXSubMenuItem = CType(e.Menu, DXSubMenuItem)
                For Each objItem As DXMenuItem In objMenu.Items
                    ' Items are identified by comparing their Tag with GridStringId values.
                    If objItem.Tag.Equals(CType(40, GridStringId)) Then
                        objItem.Visible = False
                    End If
                    If Not Me.OptionsView.ShowGroupPanel And objItem.Tag.Equals(CType(76, GridStringId)) Then
                        objItem.Visible = False
                    End If
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Column of the last menu, stored as either group-row or footer column so
    ''' SummaryMenuItem_Click knows which summaries to reformat; the other field is Nothing.
    ''' </summary>
    Private mobjGroupMenuColumn As GridColumn = Nothing
    Private mobjFooterMenuColumn As GridColumn = Nothing

    ''' <summary>
    ''' Reapplies the column's format to the affected summaries after a menu choice: its first group
    ''' summary, or each footer summary. Summaries already showing "{0}" are left alone. Others
    ''' become "{0:fmt}" with the column's format string, or "{0}" when it has none.
    ''' </summary>
    Private Sub SummaryMenuItem_Click(sender As Object, e As EventArgs)
        Dim objMenu As DXMenuItem = TryCast(sender, DXMenuItem)
        If objMenu IsNot Nothing Then
            Dim obj As GridSummaryItem = Nothing
            If mobjGroupMenuColumn IsNot Nothing Then
                obj = Me.agxGetGroupSummary(mobjGroupMenuColumn.FieldName)
                If obj IsNot Nothing Then
                    If obj.DisplayFormat <> "{0}" Then
                        If mobjGroupMenuColumn.DisplayFormat.FormatString.Length > 0 Then
                            obj.DisplayFormat = "{0:" & mobjGroupMenuColumn.DisplayFormat.FormatString & "}"
                        Else
                            obj.DisplayFormat = "{0}"
                        End If
                    End If
                End If
            ElseIf mobjFooterMenuColumn IsNot Nothing Then
                If mobjFooterMenuColumn.Summary.Count > 0 Then
                    For Each obj In mobjFooterMenuColumn.Summary
                        If obj.DisplayFormat <> "{0}" Then
                            If mobjFooterMenuColumn.DisplayFormat.FormatString.Length > 0 Then
                                obj.DisplayFormat = "{0:" & mobjFooterMenuColumn.DisplayFormat.FormatString & "}"
                            Else
                                obj.DisplayFormat = "{0}"
                            End If
                        End If
                    Next
                End If
            End If
            RemoveHandler objMenu.Click, AddressOf SummaryMenuItem_Click
        End If
    End Sub

    ''' <summary>
    ''' Colours the find panel light steel blue, matching the headers.
    ''' </summary>
    Protected Overrides Function CreateFindPanel(findPanelProperties As Object) As DevExpress.XtraGrid.Controls.FindControl
        Dim objFindControl As DevExpress.XtraGrid.Controls.FindControl = MyBase.CreateFindPanel(findPanelProperties)
        With objFindControl
            .Appearance.Options.UseBackColor = True
            .Appearance.BackColor = Color.LightSteelBlue
            .Appearance.Options.UseBorderColor = True
            .Appearance.BorderColor = Color.LightSteelBlue
        End With
        Return objFindControl
    End Function

    Protected Overrides Function CreateAppearances() As BaseViewAppearanceCollection
        Return New ReportAppearances(Me)
    End Function

    ''' <summary>
    ''' Each option set is replaced by a subclass whose constructor applies the report defaults; the
    ''' DefaultValue attributes declare the designer defaults.
    ''' </summary>
    Protected Overrides Function CreateOptionsBehavior() As ColumnViewOptionsBehavior
        Return New agxOptionsBehavior(Me)
    End Function
    Protected Overrides Function CreateOptionsCustomization() As GridOptionsCustomization
        Return New agxOptionsCustomization()
    End Function

    Protected Overrides Function CreateOptionsView() As ColumnViewOptionsView
        Return New agxOptionsView()
    End Function

    Protected Overrides Function CreateOptionsSelection() As ColumnViewOptionsSelection
        Return New agxOptionsSelection()
    End Function

    Protected Overrides Function CreateOptionsPrint() As ViewPrintOptionsBase
        Return New agxOptionsPrint()
    End Function


    ''' <summary>
    ''' Report behaviour: read-only and not editable, groups auto-expand, null values are ignored in
    ''' summaries, and fixed groups are off.
    ''' </summary>
    Public Class agxOptionsBehavior
        Inherits GridOptionsBehavior
        <DefaultValue(True)>
        Public Overrides Property AutoExpandAllGroups As Boolean
            Get
                Return MyBase.AutoExpandAllGroups
            End Get
            Set(value As Boolean)
                MyBase.AutoExpandAllGroups = value
            End Set
        End Property
        <DefaultValue(False)>
        Public Overrides Property Editable As Boolean
            Get
                Return MyBase.Editable
            End Get
            Set(value As Boolean)
                MyBase.Editable = value
            End Set
        End Property
        <DefaultValue(True)>
        Public Overrides Property [ReadOnly] As Boolean
            Get
                Return MyBase.ReadOnly
            End Get
            Set(value As Boolean)
                MyBase.ReadOnly = value
            End Set
        End Property
        <DefaultValue(True)>
        Public Overrides Property SummariesIgnoreNullValues As Boolean
            Get
                Return MyBase.SummariesIgnoreNullValues
            End Get
            Set(value As Boolean)
                MyBase.SummariesIgnoreNullValues = value
            End Set
        End Property
        <DefaultValue(DefaultBoolean.True)>
        Public Overrides Property AllowFixedGroups As DefaultBoolean
            Get
                Return MyBase.AllowFixedGroups
            End Get
            Set(value As DefaultBoolean)
                MyBase.AllowFixedGroups = value
            End Set
        End Property

        Public Sub New(View As ColumnView)
            MyBase.New(View)
            Me.AutoExpandAllGroups = True
            Me.Editable = False
            Me.ReadOnly = True
            Me.SummariesIgnoreNullValues = True
            Me.AllowFixedGroups = DefaultBoolean.False
        End Sub

    End Class

    ''' <summary>
    ''' Keeps bands out of the customization form, so the single title band can't be hidden or moved
    ''' there.
    ''' </summary>
    Public Class agxOptionsCustomization
        Inherits DevExpress.XtraGrid.Views.BandedGrid.BandedGridOptionsCustomization
        <DefaultValue(False)>
        Public Overrides Property ShowBandsInCustomizationForm As Boolean
            Get
                Return MyBase.ShowBandsInCustomizationForm
            End Get
            Set(value As Boolean)
                MyBase.ShowBandsInCustomizationForm = value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
            Me.ShowBandsInCustomizationForm = False
        End Sub
    End Class

    ''' <summary>
    ''' No group panel, indicator or auto column width; HTML is allowed in headers, grouped columns
    ''' are hidden, and header height isn't automatic. agxGroupOn's visibility restore exists
    ''' because of ShowGroupedColumns False.
    ''' </summary>
    Public Class agxOptionsView
        Inherits BandedGridOptionsView
        <DefaultValue(False)>
        Public Overrides Property ShowGroupPanel As Boolean
            Get
                Return MyBase.ShowGroupPanel
            End Get
            Set(value As Boolean)
                MyBase.ShowGroupPanel = value
            End Set
        End Property
        <DefaultValue(False)>
        Public Overrides Property ColumnAutoWidth As Boolean
            Get
                Return MyBase.ColumnAutoWidth
            End Get
            Set(value As Boolean)
                MyBase.ColumnAutoWidth = value
            End Set
        End Property
        <DefaultValue(False)>
        Public Overrides Property ShowIndicator As Boolean
            Get
                Return MyBase.ShowIndicator
            End Get
            Set(value As Boolean)
                MyBase.ShowIndicator = value
            End Set
        End Property
        <DefaultValue(True)>
        Public Overrides Property AllowHtmlDrawHeaders As Boolean
            Get
                Return MyBase.AllowHtmlDrawHeaders
            End Get
            Set(value As Boolean)
                MyBase.AllowHtmlDrawHeaders = value
            End Set
        End Property
        Public Sub New()
            Me.ShowGroupPanel = False
            Me.ColumnAutoWidth = False
            Me.ShowIndicator = False
            Me.AllowHtmlDrawHeaders = True
            Me.ShowGroupedColumns = False
            Me.ColumnHeaderAutoHeight = DefaultBoolean.False
        End Sub
    End Class

    ''' <summary>
    ''' The focused row isn't highlighted, so the report shows no selection.
    ''' </summary>
    Public Class agxOptionsSelection
        Inherits GridOptionsSelection
        <DefaultValue(False)>
        Public Overrides Property EnableAppearanceFocusedRow As Boolean
            Get
                Return MyBase.EnableAppearanceFocusedRow
            End Get
            Set(value As Boolean)
                MyBase.EnableAppearanceFocusedRow = value
            End Set
        End Property
        Public Sub New()
            MyBase.New
            Me.EnableAppearanceFocusedRow = False
        End Sub
    End Class

    ''' <summary>
    ''' Multiline headers, natural column widths, and screen appearances instead of print styles,
    ''' which ReportPrintInfo checks. No band header is printed because agxPrint puts the title in
    ''' the page header. Groups print as expanded on screen.
    ''' </summary>
    Public Class agxOptionsPrint
        Inherits BandedGridOptionsPrint
        <DefaultValue(True)>
        Public Overrides Property AllowMultilineHeaders As Boolean
            Get
                Return MyBase.AllowMultilineHeaders
            End Get
            Set(value As Boolean)
                MyBase.AllowMultilineHeaders = value
            End Set
        End Property
        <DefaultValue(False)>
        Public Overrides Property AutoWidth As Boolean
            Get
                Return MyBase.AutoWidth
            End Get
            Set(value As Boolean)
                MyBase.AutoWidth = value
            End Set
        End Property
        <DefaultValue(False)>
        Public Overrides Property UsePrintStyles As Boolean
            Get
                Return MyBase.UsePrintStyles
            End Get
            Set(value As Boolean)
                MyBase.UsePrintStyles = value
            End Set
        End Property
        <DefaultValue(False)>
        Public Overrides Property PrintBandHeader As Boolean
            Get
                Return MyBase.PrintBandHeader
            End Get
            Set(value As Boolean)
                MyBase.PrintBandHeader = value
            End Set
        End Property
        <DefaultValue(False)>
        Public Overrides Property ExpandAllGroups As Boolean
            Get
                Return MyBase.ExpandAllGroups
            End Get
            Set(value As Boolean)
                MyBase.ExpandAllGroups = value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
            Me.AllowMultilineHeaders = True
            Me.AutoWidth = False
            Me.UsePrintStyles = False
            Me.PrintBandHeader = False
            Me.ExpandAllGroups = False
        End Sub

    End Class

    ''' <summary>
    ''' Dictionary key for one cell. Equality and hash use the DataRow and GridColumn instances, so
    ''' two keys for the same row and column find the same entry. The constructor is private, so
    ''' keys come from CreateCell, which returns Nothing when either part is Nothing.
    ''' </summary>
    Private Class agxCell
        Public Row As DataRow
        Public Column As GridColumn

        Private Sub New(dr As DataRow, objColumn As GridColumn)
            Me.Row = dr
            Me.Column = objColumn
        End Sub

        Public Overrides Function Equals(obj As Object) As Boolean
            If TypeOf obj Is agxCell Then
                With CType(obj, agxCell)
                    Return Me.Column Is .Column And Me.Row Is .Row
                End With
            Else
                Return False
            End If
        End Function

        Public Overrides Function GetHashCode() As Integer
            ' Xor of the two reference hashes matches Equals, which compares the same two
            ' references.
            Return Me.Row.GetHashCode Xor Me.Column.GetHashCode
        End Function

        Public Shared Function CreateCell(dr As DataRow, col As GridColumn) As agxCell
            If (dr IsNot Nothing) And (col IsNot Nothing) Then
                Return New agxCell(dr, col)
            Else
                Return Nothing
            End If
        End Function

    End Class

    ''' <summary>
    ''' Extras stored for one cell; holds its drill-down object.
    ''' </summary>
    Private Class clsMetaData
        Public DrillDown As clsDrillDown
    End Class

    ''' <summary>
    ''' True when the cell has a stored drill-down object and its value isn't Nothing. Group rows
    ''' have no DataRow, so CreateCell gives Nothing and the result is False.
    ''' </summary>
    Private Function CellHasDrillDown(intRowHandle As Integer, col As GridColumn) As Boolean
        Dim objCell As agxCell = agxCell.CreateCell(Me.GetDataRow(intRowHandle), col)
        If objCell IsNot Nothing AndAlso mdicMetaData.ContainsKey(objCell) AndAlso mdicMetaData(objCell) IsNot Nothing AndAlso mdicMetaData(objCell).DrillDown IsNot Nothing AndAlso Me.GetRowCellValue(intRowHandle, objCell.Column) IsNot Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True when any direct child of the group row has a drill-down in the column. When the
    ''' children are nested group rows, CellHasDrillDown reports False for them.
    ''' </summary>
    Private Function GroupRowHasDrillDown(intGroupRowHandle As Integer, col As GridColumn) As Boolean
        If Me.IsGroupRow(intGroupRowHandle) Then
            Dim intChildCount As Integer = Me.GetChildRowCount(intGroupRowHandle)
            If intChildCount > 0 Then
                For i As Integer = 0 To intChildCount - 1
                    If CellHasDrillDown(Me.GetChildRowHandle(intGroupRowHandle, i), col) Then
                        Return True
                    End If
                Next
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Shows a hand over cells with a drill-down, and over the text part of a group row whose
    ''' grouped column is hidden and has drill-down children; otherwise the default cursor.
    ''' </summary>
    Private Sub agxXtraGridRptView_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Dim h As BandedGridHitInfo = CalcHitInfo(e.X, e.Y)
        GridControl.Cursor = Cursors.Default
        With h
            If .HitTest = BandedGridHitTest.GroupRowCell AndAlso IsGroupRow(.RowHandle) Then
                Dim groupInfo As GridGroupRowInfo = CType(ViewInfo.RowsInfo.GetInfoByHandle(.RowHandle), GridGroupRowInfo)
                ' Between the expand button's right edge and the data bounds' right edge is the
                ' group text, not the button.
                If e.X > groupInfo.ButtonBounds.Right And e.X <= groupInfo.DataBounds.Right Then
                    If Not groupInfo.Column.Visible Then
                        If Me.GroupRowHasDrillDown(groupInfo.RowHandle, groupInfo.Column) Then
                            GridControl.Cursor = Cursors.Hand
                        End If
                    End If
                End If
                groupInfo = Nothing
            ElseIf .HitTest = BandedGridHitTest.RowCell Then
                If CellHasDrillDown(.RowHandle, .Column) Then
                    GridControl.Cursor = Cursors.Hand
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' After the normal click handling, raises agxDrillDown for a cell that has a drill-down,
    ''' passing the row handle, the column's absolute index and the stored object.
    ''' </summary>
    Protected Overrides Sub RaiseRowCellClick(e As RowCellClickEventArgs)
        MyBase.RaiseRowCellClick(e)
        If CellHasDrillDown(e.RowHandle, e.Column) Then
            Dim objCell As agxCell = agxCell.CreateCell(Me.GetDataRow(e.RowHandle), e.Column)
            ' AbsoluteIndex counts all columns, hidden ones included, not the visible position.
            RaiseEvent agxDrillDown(Me, New DrillDownEventArgs(e.RowHandle, e.Column.AbsoluteIndex, mdicMetaData.Item(objCell).DrillDown))
        End If
    End Sub


    ''' <summary>
    ''' Comparison used by CustomColumnSort: negative puts objThis first, positive puts objThat
    ''' first, zero keeps them equal.
    ''' </summary>
    Public Delegate Function CustomSortDelegate(objThis As Object, objThat As Object) As Integer
    ''' <summary>
    ''' Keys into the shared style table; InitStyles adds a Style for every member, and
    ''' ReportColumn.Init looks styles up by this value.
    ''' </summary>
    Public Enum enmStyle As Integer
        iString = 0
        iStringWrap
        iStringRight
        iStringCentre
        iDefaultNumeric
        iDefaultNumericBlankZero
        iDefaultNumericNormalized
        iQuantity
        iInteger
        iDate
        iDateTime
        iCurrency
        iCurrencyBlankZero
        iPercent
        iWCB
    End Enum

    ''' <summary>
    ''' Column style copied onto each column by ReportColumn.Init; DataType only matters for
    ''' running-balance columns, where it picks the unbound type.
    ''' </summary>
    Friend Class Style
        Public Name As String
        Public DataType As Type
        Public Font As Font
        Public ForeColor As Color
        Public BackColor As Color
        Public Format As FormatInfo
        Public Text As TextOptions
    End Class

    ''' <summary>
    ''' Shared by all views and built once, on the first InitStyles call.
    ''' </summary>
    Private Shared mdicStyles As Dictionary(Of enmStyle, Style)

    ''' <summary>
    ''' Creates a default string style (default font, black on white, no format, default text
    ''' options), stores it under the key, replacing any earlier entry, and returns it. Each style
    ''' gets its own Format and Text objects, so edits touch only that style.
    ''' </summary>
    Private Shared Function AddStyle(ByVal [int] As enmStyle) As Style
        Dim objStyle As New Style
        With objStyle
            .Name = [int].ToString
            .DataType = GetType(String)
            .Font = AppearanceObject.DefaultFont
            .ForeColor = Color.Black
            .BackColor = Color.White
            .Format = New FormatInfo With {
                .Format = Nothing,
                .FormatType = DevExpress.Utils.FormatType.None,
                .FormatString = String.Empty
            }
            .Text = New TextOptions(HorzAlignment.Default, VertAlignment.Default, WordWrap.Default, Trimming.Default)
        End With
        mdicStyles([int]) = objStyle
        Return objStyle
    End Function

    ''' <summary>
    ''' Fills the table once, and later calls return at once. Numeric, quantity, currency, percent
    ''' and WCB styles are Decimal, iInteger is Integer, the two date styles are Date, and the
    ''' string styles keep String.
    ''' </summary>
    Private Shared Sub InitStyles()
        If mdicStyles Is Nothing Then
            mdicStyles = New Dictionary(Of enmStyle, Style)
            AddStyle(enmStyle.iString)
            ' AddStyle returns the stored object, so these edits change the table entry itself.
            AddStyle(enmStyle.iStringWrap).Text.WordWrap = WordWrap.Wrap
            AddStyle(enmStyle.iStringRight).Text.HAlignment = HorzAlignment.Far
            AddStyle(enmStyle.iStringCentre).Text.HAlignment = HorzAlignment.Center
            Dim objDefaultNumeric As Style = AddStyle(enmStyle.iDefaultNumeric)
            objDefaultNumeric.DataType = GetType(Decimal)
            objDefaultNumeric.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objDefaultNumeric.Format.FormatString = mcstrFormatNumeric

            Dim objDefaultNumericBlankZero As Style = AddStyle(enmStyle.iDefaultNumericBlankZero)
            objDefaultNumericBlankZero.DataType = GetType(Decimal)
            objDefaultNumericBlankZero.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objDefaultNumericBlankZero.Format.FormatString = mcstrFormatNumericBlankZero

            Dim objDefaultNumericNormalized As Style = AddStyle(enmStyle.iDefaultNumericNormalized)
            objDefaultNumericNormalized.DataType = GetType(Decimal)
            objDefaultNumericNormalized.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objDefaultNumericNormalized.Format.FormatString = mcstrFormatDecimalNormalized

            Dim objQuantity As Style = AddStyle(enmStyle.iQuantity)
            objQuantity.DataType = GetType(Decimal)
            objQuantity.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objQuantity.Format.FormatString = mcstrFormatQuantity

            AddStyle(enmStyle.iInteger).DataType = GetType(Integer)

            Dim objDate As Style = AddStyle(enmStyle.iDate)
            objDate.DataType = GetType(Date)
            objDate.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objDate.Format.FormatString = mcstrFormatDate

            Dim objDateTime As Style = AddStyle(enmStyle.iDateTime)
            objDateTime.DataType = GetType(Date)
            objDateTime.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objDateTime.Format.FormatString = mcstrFormatDateTime

            Dim objCurrency As Style = AddStyle(enmStyle.iCurrency)
            objCurrency.DataType = GetType(Decimal)
            objCurrency.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objCurrency.Format.FormatString = mcstrFormatCurrency

            Dim objCurrencyBlankZero As Style = AddStyle(enmStyle.iCurrencyBlankZero)
            objCurrencyBlankZero.DataType = GetType(Decimal)
            objCurrencyBlankZero.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objCurrencyBlankZero.Format.FormatString = mcstrFormatCurrencyBlankZero

            Dim objPercent As Style = AddStyle(enmStyle.iPercent)
            objPercent.DataType = GetType(Decimal)
            objPercent.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objPercent.Format.FormatString = mcstrFormatPercent

            Dim objWCB As Style = AddStyle(enmStyle.iWCB)
            objWCB.DataType = GetType(Decimal)
            objWCB.Format.FormatType = DevExpress.Utils.FormatType.Custom
            objWCB.Format.FormatString = mcstrFormatWCB
        End If
    End Sub

    ''' <summary>
    ''' Custom .NET format: 1234.5 shows as 1,234.500, and 0.5 as .500, since no zero placeholder
    ''' precedes the point.
    ''' </summary>
    Private Const mcstrFormatQuantity As String = "#,###,###,###.000"
    Private Const mcstrFormatNumeric As String = "#,###,###,###.00"
    ''' <summary>
    ''' The third section covers zero, and "#" renders zero as an empty string, so zero cells look
    ''' blank.
    ''' </summary>
    Private Const mcstrFormatNumericBlankZero As String = "#,###,###,###.00;#,###,###,###.00;#"
    ''' <summary>
    ''' Standard date formats by current culture: "d" is short date, "g" short date with short time.
    ''' </summary>
    Private Const mcstrFormatDate As String = "d"
    Private Const mcstrFormatDateTime As String = "g"
    ''' <summary>
    ''' Negatives take the second section, so -12.5 shows as ($12.50); a third section in the
    ''' BlankZero form blanks zero.
    ''' </summary>
    Private Const mcstrFormatCurrency As String = "$#,###,###,###.00;($#,###,###,###.00)"
    Private Const mcstrFormatCurrencyBlankZero As String = "$#,###,###,###.00;($#,###,###,###.00);#"
    Private Const mcstrFormatArea As String = "###,###,##0.00"
    Private Const mcstrFormatYield As String = "###,##0.0000"
    Private Const mcstrFormatInput As String = "###,###,###,###.0000"
    Private Const mcstrFormatPercent As String = "###,###,##0.00"
    ''' <summary>
    ''' The % sign multiplies by 100, so 0.05 shows as 5.000%.
    ''' </summary>
    Private Const mcstrFormatWCB As String = "###,###,##0.000%"
    ''' <summary>
    ''' G29 on a Decimal drops trailing zeros, so 1.500 shows as 1.5.
    ''' </summary>
    Private Const mcstrFormatDecimalNormalized As String = "G29"
    ''' <summary>
    ''' Compared with each column's FieldName in RowCellStyle; Nothing matches no column.
    ''' </summary>
    Private mstrHighlightFieldName As String
    Private ReadOnly mcobjHighlightColor As Color = Color.LightSteelBlue


    ''' <summary>
    ''' Only stores the name; the highlight takes effect through RowCellStyle.
    ''' </summary>
    Public Sub agxHighlightColumn(strFieldName As String)
        mstrHighlightFieldName = strFieldName 'used to detect changes and highlight columns.
    End Sub

    ''' <summary>
    ''' Styles each cell in three steps, later ones winning: matching format conditions merged in
    ''' list order, then blue underlined text for drill-down cells, then the highlight back colour
    ''' for the highlighted field.
    ''' </summary>
    Private Sub agxXtraGridRptView_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles Me.RowCellStyle
        For Each objFormat As StyleFormatCondition In Me.FormatConditions
            If objFormat.Enabled And objFormat.Column Is e.Column Then
                ' CheckValue gets the data source row index rather than the visible row handle.
                If objFormat.CheckValue(e.Column, e.CellValue, Me.GetDataSourceRowIndex(e.RowHandle)) Then
                    e.CombineAppearance(objFormat.Appearance)
                End If
            End If
        Next
        If CellHasDrillDown(e.RowHandle, e.Column) Then
            e.Appearance.Font = e.Appearance.Font.GetUnderline
            e.Appearance.ForeColor = Color.Blue
        End If
        If e.Column.FieldName = mstrHighlightFieldName Then
            e.Appearance.BackColor = mcobjHighlightColor
        End If
    End Sub

End Class
