// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.XtraGrid.Views.Grid - the table view. It filters, sorts and groups
// the rows of the data source, works out summaries, keeps the focused and selected rows, and shows all of
// it in the grid control's DataGridView (virtual mode): group rows, group footers and the footer are drawn
// by the view, cells get their look from the column, the format rules and RowCellStyle, and a column's
// repository item gives the in-place editor.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Controls;
using DevExpress.XtraGrid.Localization;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
using DevExpress.XtraGrid.Views.Printing;

namespace DevExpress.XtraGrid.Views.Grid
{
    /// <summary>
    /// Data row handles are positions in a list of data source indices that passed the custom
    /// filter and the find text and were then sorted, while group rows get negative handles (-1 for
    /// the first group built) in a tree cut from runs of equal values, and the expanded part of
    /// that tree is flattened into the display rows behind the DataGridView's virtual rows. Cell,
    /// paint and mouse handlers map a DataGridView row index back through that display list to a
    /// row kind and a handle. A group's expanded state is kept under a key built from its level
    /// values, so it survives a rebuild, and changes mark the data or the columns dirty so that the
    /// rebuild runs at once or, while updates are locked, at EndUpdate. Summaries are cached per
    /// item and handle until a rebuild or an edit clears them. Plain cells use the DataGridView's
    /// own text editing, and a column with a repository item gets that item's editor control placed
    /// over the cell.
    /// </summary>
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum EditorShowMode { Default, MouseDown, MouseUp, Click, MouseDownFocused }
    public enum GridMenuType { User, Summary, Column, Group, Row }
    public enum GridMultiSelectMode { RowSelect, CellSelect, CheckBoxRowSelect }
    public enum GroupFooterShowMode { Hidden, VisibleIfExpanded, VisibleAlways }

    public class GridOptionsBehavior : ColumnViewOptionsBehavior
    {
        public GridOptionsBehavior(ColumnView view) : base(view) { }
        /// <summary>New groups start expanded.</summary>
        public virtual bool AutoExpandAllGroups { get; set; }
        /// <summary>Counts and averages skip empty values.</summary>
        public virtual bool SummariesIgnoreNullValues { get; set; }
        /// <summary>
        /// Not read anywhere in this stub, so scrolling never pins a group row; in DevExpress,
        /// enabling this keeps the group row of the topmost rows fixed at the top while its rows
        /// scroll.
        /// </summary>
        public virtual DefaultBoolean AllowFixedGroups { get; set; } = DefaultBoolean.Default;
        public EditorShowMode EditorShowMode { get; set; } = EditorShowMode.Default;
    }

    public class GridOptionsView : ColumnViewOptionsView
    {
        /// <summary>
        /// Not read anywhere in this stub, so no group panel is shown and columns can be grouped
        /// only from the column menu or in code; in DevExpress, true (the default) shows the panel
        /// above the headers, where headers are dragged to group.
        /// </summary>
        public virtual bool ShowGroupPanel { get; set; } = true;
        /// <summary>Columns are stretched to fill the width of the view.</summary>
        public virtual bool ColumnAutoWidth { get; set; } = true;
        /// <summary>
        /// Ignored by this stub: captions reach the DataGridView as plain text, while DevExpress
        /// formats the HTML tags in header captions when this is true.
        /// </summary>
        public virtual bool AllowHtmlDrawHeaders { get; set; }
        public bool ShowFooter { get; set; }
        public GroupFooterShowMode GroupFooterShowMode { get; set; } = GroupFooterShowMode.VisibleIfExpanded;
        /// <summary>Grouped columns stay among the shown columns.</summary>
        public bool ShowGroupedColumns { get; set; }
        public DefaultBoolean ColumnHeaderAutoHeight { get; set; } = DefaultBoolean.Default;
        public ShowButtonModeEnum ShowButtonMode { get; set; } = ShowButtonModeEnum.Default;
        public bool ShowColumnHeaders { get; set; } = true;
        public DefaultBoolean ShowHorizontalLines { get; set; } = DefaultBoolean.Default;
        public DefaultBoolean ShowVerticalLines { get; set; } = DefaultBoolean.Default;
    }

    public class GridOptionsSelection : ColumnViewOptionsSelection
    {
        public virtual bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public GridMultiSelectMode MultiSelectMode { get; set; }
        public int CheckBoxSelectorColumnWidth { get; set; } = 30;
        public DefaultBoolean ShowCheckBoxSelectorInColumnHeader { get; set; } = DefaultBoolean.Default;
    }

    public class GridOptionsCustomization
    {
        public GridOptionsCustomization() { }
        public bool AllowColumnMoving { get; set; } = true;
        /// <summary>
        /// Not read anywhere in this stub, so headers never show filter buttons; in DevExpress,
        /// true (the default) lets the user filter from the header's filter button.
        /// </summary>
        public bool AllowFilter { get; set; } = true;
        public bool AllowSort { get; set; } = true;
    }

    public class GridOptionsFind
    {
        internal event EventHandler Changed;
        bool mAlwaysVisible;
        public bool AlwaysVisible { get => mAlwaysVisible; set { mAlwaysVisible = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }

    public class GridOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
    }

    public class GridOptionsPrint : ViewPrintOptionsBase
    {
        public virtual bool AllowMultilineHeaders { get; set; }
        public virtual bool AutoWidth { get; set; } = true;
        /// <summary>Printed parts use the print appearances (plain) rather than the view's.</summary>
        public virtual bool UsePrintStyles { get; set; } = true;
        public virtual bool ExpandAllGroups { get; set; } = true;
    }

    /// <summary>Appearances of a table view: headers, rows, group rows, footers and grid lines.</summary>
    public class GridViewAppearances : BaseViewAppearanceCollection
    {
        public GridViewAppearances(GridView view)
        {
            HeaderPanel = Register("HeaderPanel"); Row = Register("Row"); GroupRow = Register("GroupRow");
            GroupFooter = Register("GroupFooter"); FooterPanel = Register("FooterPanel");
            HorzLine = Register("HorzLine"); VertLine = Register("VertLine");
        }
        public AppearanceObject HeaderPanel { get; }
        internal AppearanceObject Row { get; }
        public AppearanceObject GroupRow { get; }
        public AppearanceObject GroupFooter { get; }
        public AppearanceObject FooterPanel { get; }
        public AppearanceObject HorzLine { get; }
        public AppearanceObject VertLine { get; }
    }

    /// <summary>A cell about to be drawn: change Appearance to change its look.</summary>
    public class RowCellStyleEventArgs : EventArgs
    {
        internal RowCellStyleEventArgs(int rowHandle, GridColumn column, object cellValue, AppearanceObject appearance)
        { RowHandle = rowHandle; Column = column; CellValue = cellValue; Appearance = appearance; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object CellValue { get; }
        public AppearanceObject Appearance { get; }
        /// <summary>Adds the values another appearance uses to this cell's appearance.</summary>
        public void CombineAppearance(AppearanceObject appearance) { if (appearance != null) GridFormatRule.Merge(Appearance, appearance); }
    }
    public delegate void RowCellStyleEventHandler(object sender, RowCellStyleEventArgs e);

    /// <summary>A click on a data cell.</summary>
    public class RowCellClickEventArgs : MouseEventArgs
    {
        internal RowCellClickEventArgs(MouseEventArgs e, int rowHandle, GridColumn column)
            : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; Column = column; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
    }
    public delegate void RowCellClickEventHandler(object sender, RowCellClickEventArgs e);

    /// <summary>A context menu about to open over a part of the view; handlers may change Menu.</summary>
    public class PopupMenuShowingEventArgs : EventArgs
    {
        internal PopupMenuShowingEventArgs(GridMenuType menuType, DXPopupMenu menu, GridHitInfo hitInfo) { MenuType = menuType; Menu = menu; HitInfo = hitInfo; }
        public GridMenuType MenuType { get; }
        public DXPopupMenu Menu { get; set; }
        public GridHitInfo HitInfo { get; }
        internal bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    /// <summary>A table view: rows of the data source, grouped and sorted by its columns.</summary>
    public class GridView : ColumnView
    {
        internal const int InvalidRowHandle = int.MinValue;

        enum RowKind { Data, Group, GroupFooter }
        struct DisplayRow
        {
            public RowKind Kind; public int Handle; public GroupRow Group;
            public DisplayRow(RowKind kind, int handle, GroupRow group) { Kind = kind; Handle = handle; Group = group; }
        }
        internal sealed class GroupRow
        {
            public int Handle, Level, FirstRow, RowCount;
            public GridColumn Column; public object Value;
            public GroupRow Parent; public List<GroupRow> Groups;
            public bool Expanded;
            public string Key;
        }

        GridOptionsCustomization mOptionsCustomization;
        readonly GridOptionsFind mOptionsFind = new GridOptionsFind();
        readonly GridOptionsMenu mOptionsMenu = new GridOptionsMenu();
        readonly GridFormatRuleCollection mFormatRules = new GridFormatRuleCollection();
        readonly StyleFormatConditionCollection mFormatConditions = new StyleFormatConditionCollection();
        readonly GridGroupSummaryItemCollection mGroupSummary;
        readonly List<GridColumn> mGrouped = new List<GridColumn>();
        readonly GridColumnReadOnlyCollection mGroupedView;
        readonly GridColumn mSelectorColumn = new GridColumn();
        DrawFocusRectStyle mFocusRectStyle = DrawFocusRectStyle.CellFocus;
        int mRowHeight = -1, mColumnPanelRowHeight = -1;

        // The data as shown: list rows in display order, the group tree and the flat list of shown rows.
        IList mList;
        PropertyDescriptorCollection mProps;
        readonly List<int> mRows = new List<int>();
        int[] mHandleOfList = new int[0];
        readonly List<GroupRow> mGroups = new List<GroupRow>();
        readonly List<GroupRow> mRootGroups = new List<GroupRow>();
        readonly List<DisplayRow> mDisplay = new List<DisplayRow>();
        readonly Dictionary<int, int> mDisplayIndex = new Dictionary<int, int>();
        readonly HashSet<string> mToggledGroups = new HashSet<string>();
        readonly HashSet<int> mSelected = new HashSet<int>();
        readonly Dictionary<GridSummaryItem, Dictionary<int, object>> mSummaryCache = new Dictionary<GridSummaryItem, Dictionary<int, object>>();
        string mGroupSignature = "";
        string mFindText = "";
        bool mDataDirty = true, mColumnsDirty = true, mBuilding;

        // What the view shows in its grid control while it is the main view.
        GridHost mHost;
        Panel mFooterPanel;
        FindControl mFindPanel;
        bool mFindPanelShown;
        Form mCustomizationForm;
        BaseEdit mEditor;
        GridColumn mEditorColumn;
        int mEditorHandle = InvalidRowHandle;
        readonly Dictionary<int, GridGroupRowInfo> mGroupInfos = new Dictionary<int, GridGroupRowInfo>();

        public GridView()
        {
            mGroupSummary = new GridGroupSummaryItemCollection(this);
            mGroupedView = new GridColumnReadOnlyCollection(mGrouped);
            mOptionsFind.Changed += (s, e) => { if (mOptionsFind.AlwaysVisible) ShowFindPanel(); else if (!mFindPanelShown) HideFindPanelCore(); };
        }
        public GridView(GridControl ownerGrid) : this() { GridControl = ownerGrid; }

        protected override string ViewName => "GridView";

        #region Options and appearances

        public new GridOptionsBehavior OptionsBehavior => (GridOptionsBehavior)base.OptionsBehavior;
        protected override ColumnViewOptionsBehavior CreateOptionsBehavior() => new GridOptionsBehavior(this);
        public new GridOptionsView OptionsView => (GridOptionsView)base.OptionsView;
        protected override ColumnViewOptionsView CreateOptionsView() => new GridOptionsView();
        public new GridOptionsSelection OptionsSelection => (GridOptionsSelection)base.OptionsSelection;
        protected override ColumnViewOptionsSelection CreateOptionsSelection() => new GridOptionsSelection();
        public GridOptionsCustomization OptionsCustomization => mOptionsCustomization ?? (mOptionsCustomization = CreateOptionsCustomization());
        protected virtual GridOptionsCustomization CreateOptionsCustomization() => new GridOptionsCustomization();
        protected override ViewPrintOptionsBase CreateOptionsPrint() => new GridOptionsPrint();
        public GridOptionsFind OptionsFind => mOptionsFind;
        public GridOptionsMenu OptionsMenu => mOptionsMenu;
        public new GridViewAppearances Appearance => (GridViewAppearances)base.Appearance;
        protected override BaseViewAppearanceCollection CreateAppearances() => new GridViewAppearances(this);

        public virtual DrawFocusRectStyle FocusRectStyle { get => mFocusRectStyle; set { mFocusRectStyle = value; ApplyHostOptions(); } }
        /// <summary>Height of the data rows; -1 for the default.</summary>
        public int RowHeight { get => mRowHeight; set { mRowHeight = value; ApplyHostOptions(); } }
        /// <summary>Height of the column header panel; -1 sizes it to the captions.</summary>
        public int ColumnPanelRowHeight { get => mColumnPanelRowHeight; set { mColumnPanelRowHeight = value; ApplyHostOptions(); } }

        public GridFormatRuleCollection FormatRules => mFormatRules;
        /// <summary>
        /// Conditions added here are stored but never applied, because the cell look is built from
        /// FormatRules alone; DevExpress applies the appearance of every matching condition to its
        /// cells or rows.
        /// </summary>
        public StyleFormatConditionCollection FormatConditions => mFormatConditions;
        public GridGroupSummaryItemCollection GroupSummary => mGroupSummary;

        /// <summary>The appearance of group rows at a level.</summary>
        public AppearanceObject GetLevelStyle(int level, bool isGroupRow)
        {
            var a = new AppearanceObject();
            a.Assign(isGroupRow ? Appearance.GroupRow : Appearance.Row);
            return a;
        }

        #endregion

        #region Data: rows, grouping, sorting, filtering

        /// <summary>The list the view shows (a DataTable gives its DefaultView).</summary>
        public object DataSource => mList ?? GridControl?.ResolveList();

        internal override PropertyDescriptorCollection DataProperties
        {
            get
            {
                EnsureList();
                return mProps;
            }
        }

        void EnsureList()
        {
            if (mList != null || GridControl == null) return;
            mList = GridControl.ResolveList();
            mProps = mList == null ? null : ListBindingHelper.GetListItemProperties(mList);
        }

        internal override void OnDataSourceChanged()
        {
            CloseEditor(false);
            mList = null; mProps = null;
            foreach (GridColumn c in Columns) c.Descriptor = null;
            mSelected.Clear();
            EnsureList();
            if (Columns.Count == 0 && mProps != null && mProps.Count > 0) PopulateColumns();
            mColumnsDirty = true;
            RefreshData();
        }

        internal override void RefreshData()
        {
            mDataDirty = true;
            if (IsLockUpdate || GridControl == null) return;
            BuildData();
            if (IsActive) UpdateHost();
        }

        internal override void RefreshCells()
        {
            mSummaryCache.Clear();
            mHost?.Invalidate();
            mFooterPanel?.Invalidate();
        }

        internal override void OnEndUpdate()
        {
            if (mDataDirty) RefreshData();
            else if (mColumnsDirty && IsActive) UpdateHost();
        }

        internal override int GroupCountInternal => mGrouped.Count;
        /// <summary>Number of grouped columns.</summary>
        public int GroupCount => mGrouped.Count;
        /// <summary>The grouped columns, outermost first.</summary>
        public GridColumnReadOnlyCollection GroupedColumns => mGroupedView;

        internal override void SetGroupIndex(GridColumn column, int index)
        {
            mGrouped.Remove(column);
            column.SetGroupIndexQuiet(-1);
            if (index >= 0) mGrouped.Insert(Math.Min(index, mGrouped.Count), column);
            for (int i = 0; i < mGrouped.Count; i++) mGrouped[i].SetGroupIndexQuiet(i);
            SortInfo.Normalize(mGrouped);
            mColumnsDirty = true;
            RefreshData();
        }

        /// <summary>Ungroups every grouped column.</summary>
        public void ClearGrouping()
        {
            foreach (var c in mGrouped) c.SetGroupIndexQuiet(-1);
            mGrouped.Clear();
            mColumnsDirty = true;
            RefreshData();
        }

        internal override void OnSortChanged()
        {
            SortInfo.Normalize(mGrouped);
            mColumnsDirty = true;
            RefreshData();
        }
        internal override void OnColumnLayoutChanged() { mColumnsDirty = true; if (!IsLockUpdate && IsActive) UpdateHost(); }
        internal override void OnColumnLookChanged() { mHost?.Invalidate(); }
        internal override void OnDataLayoutChanged() => RefreshData();
        internal override void OnColumnAdded(GridColumn column) { mColumnsDirty = true; if (!IsLockUpdate && IsActive) UpdateHost(); }
        internal override void OnColumnRemoved(GridColumn column)
        {
            if (mGrouped.Remove(column)) column.SetGroupIndexQuiet(-1);
            SortInfo.RemoveColumn(column);
            mColumnsDirty = true;
            RefreshData();
        }
        internal override void OnColumnsCleared()
        {
            foreach (var c in mGrouped) c.SetGroupIndexQuiet(-1);
            mGrouped.Clear();
            mColumnsDirty = true;
            RefreshData();
        }
        internal void OnSummariesChanged() { mSummaryCache.Clear(); mColumnsDirty = true; if (!IsLockUpdate && IsActive) RefreshData(); }

        /// <summary>Raised before the rows are grouped anew.</summary>
        public event EventHandler StartGrouping;
        /// <summary>Raised after the rows were grouped anew.</summary>
        public event EventHandler EndGrouping;
        /// <summary>Raised when the user moved a column.</summary>
        public event EventHandler ColumnPositionChanged;
        public event CustomSummaryEventHandler CustomSummaryCalculate;
        public event RowCellStyleEventHandler RowCellStyle;
        public event RowObjectCustomDrawEventHandler CustomDrawGroupRow;
        internal event RowCellClickEventHandler RowCellClick;
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        /// <summary>Raised when the view scrolls sideways.</summary>
        public event EventHandler LeftCoordChanged;

        /// <summary>Value of a cell of a list row (asks CustomUnboundColumnData for unbound columns).</summary>
        internal object GetListValue(int listIndex, GridColumn column)
        {
            if (column == null || mList == null || listIndex < 0 || listIndex >= mList.Count) return null;
            if (column.UnboundType != UnboundColumnType.Bound)
            {
                var e = new CustomColumnDataEventArgs(column, listIndex, null, true);
                RaiseCustomUnboundColumnData(e);
                return e.Value;
            }
            var pd = Descriptor(column);
            return pd == null ? null : pd.GetValue(mList[listIndex]);
        }

        PropertyDescriptor Descriptor(GridColumn column)
        {
            if (column.Descriptor == null && mProps != null && column.FieldName.Length > 0)
                column.Descriptor = mProps.Find(column.FieldName, true);
            return column.Descriptor;
        }

        /// <summary>Writes an edited value to a list row.</summary>
        internal void SetListValue(int listIndex, GridColumn column, object value)
        {
            if (column == null || mList == null || listIndex < 0 || listIndex >= mList.Count) return;
            if (column.UnboundType != UnboundColumnType.Bound)
            {
                RaiseCustomUnboundColumnData(new CustomColumnDataEventArgs(column, listIndex, value, false));
                return;
            }
            var pd = Descriptor(column);
            if (pd == null || pd.IsReadOnly) return;
            object item = mList[listIndex];
            object v = item is DataRowView && (value == null || value is DBNull) ? DBNull.Value : ConvertTo(value, pd.PropertyType);
            if (Equals(pd.GetValue(item), v)) return;
            var edit = item as IEditableObject;
            edit?.BeginEdit();
            pd.SetValue(item, v);
            edit?.EndEdit();
            mSummaryCache.Clear();
        }

        static object ConvertTo(object value, Type type)
        {
            if (value == null || value is DBNull)
                return type.IsValueType && Nullable.GetUnderlyingType(type) == null ? Activator.CreateInstance(type) : null;
            var t = Nullable.GetUnderlyingType(type) ?? type;
            if (t.IsInstanceOfType(value)) return value;
            try
            {
                if (t.IsEnum) return Enum.ToObject(t, Convert.ChangeType(value, Enum.GetUnderlyingType(t), CultureInfo.CurrentCulture));
                if (value is string s)
                {
                    var conv = TypeDescriptor.GetConverter(t);
                    if (conv.CanConvertFrom(typeof(string))) return conv.ConvertFromString(null, CultureInfo.CurrentCulture, s);
                }
                return Convert.ChangeType(value, t, CultureInfo.CurrentCulture);
            }
            catch (Exception) { return value; }
        }

        /// <summary>Filters, sorts and groups the list rows, then lists the rows shown.</summary>
        void BuildData()
        {
            if (mBuilding) return;
            mBuilding = true;
            try
            {
                mDataDirty = false;
                EnsureList();
                int focusedList = FocusedListIndex();
                string signature = string.Join("|", mGrouped.ConvertAll(c => c.GetHashCode().ToString(CultureInfo.InvariantCulture)).ToArray());
                bool regroup = signature != mGroupSignature;
                if (regroup) StartGrouping?.Invoke(this, EventArgs.Empty);
                mRows.Clear(); mGroups.Clear(); mRootGroups.Clear(); mSummaryCache.Clear();
                int n = mList?.Count ?? 0;
                mHandleOfList = new int[n];
                for (int i = 0; i < n; i++) mHandleOfList[i] = InvalidRowHandle;
                for (int i = 0; i < n; i++) if (RowPassesFilter(i)) mRows.Add(i);
                SortRows();
                for (int h = 0; h < mRows.Count; h++) mHandleOfList[mRows[h]] = h;
                if (mGrouped.Count > 0)
                {
                    var values = new object[mGrouped.Count][];
                    for (int l = 0; l < mGrouped.Count; l++)
                    {
                        values[l] = new object[mRows.Count];
                        for (int h = 0; h < mRows.Count; h++) values[l][h] = GetListValue(mRows[h], mGrouped[l]);
                    }
                    BuildGroups(values, 0, 0, mRows.Count, null, mRootGroups, "");
                }
                Flatten();
                mGroupSignature = signature;
                if (IsActive) UpdateHost();
                if (focusedList >= 0 && focusedList < mHandleOfList.Length && mHandleOfList[focusedList] != InvalidRowHandle)
                    FocusedRowHandle = mHandleOfList[focusedList];
                if (regroup) EndGrouping?.Invoke(this, EventArgs.Empty);
            }
            finally { mBuilding = false; }
        }

        bool RowPassesFilter(int listIndex)
        {
            bool visible = true;
            if (HasCustomRowFilter)
            {
                var e = new RowFilterEventArgs(listIndex, true);
                RaiseCustomRowFilter(e);
                if (e.Handled) visible = e.Visible;
            }
            if (visible && mFindText.Length > 0)
            {
                visible = false;
                foreach (var c in DisplayColumns())
                {
                    if (c.UnboundType != UnboundColumnType.Bound) continue;
                    if (GetDisplayText(c, GetListValue(listIndex, c)).IndexOf(mFindText, StringComparison.CurrentCultureIgnoreCase) >= 0) { visible = true; break; }
                }
            }
            return visible;
        }

        void SortRows()
        {
            var sort = new List<GridColumnSortInfo>();
            foreach (var s in SortInfo) if (s.SortOrder != ColumnSortOrder.None) sort.Add(s);
            if (sort.Count == 0 || mRows.Count < 2) return;
            var cache = new Dictionary<int, object>[sort.Count];
            for (int k = 0; k < sort.Count; k++)
            {
                cache[k] = new Dictionary<int, object>(mRows.Count);
                foreach (int r in mRows) cache[k][r] = GetListValue(r, sort[k].Column);
            }
            mRows.Sort((a, b) =>
            {
                for (int k = 0; k < sort.Count; k++)
                {
                    var col = sort[k].Column;
                    object v1 = cache[k][a], v2 = cache[k][b];
                    int c;
                    if (col.SortMode == ColumnSortMode.Custom)
                    {
                        var e = new CustomColumnSortEventArgs(col, v1, v2, a, b);
                        RaiseCustomColumnSort(e);
                        c = e.Handled ? e.Result : DataCompare.Compare(v1, v2);
                    }
                    else c = DataCompare.Compare(v1, v2);
                    if (c != 0) return sort[k].SortOrder == ColumnSortOrder.Descending ? -c : c;
                }
                return a.CompareTo(b);
            });
        }

        void BuildGroups(object[][] values, int level, int start, int end, GroupRow parent, List<GroupRow> target, string parentKey)
        {
            var col = mGrouped[level];
            int i = start;
            while (i < end)
            {
                object v = values[level][i];
                int j = i + 1;
                while (j < end && DataCompare.ValuesEqual(values[level][j], v)) j++;
                var g = new GroupRow { Level = level, Column = col, Value = v, FirstRow = i, RowCount = j - i, Parent = parent, Handle = -(mGroups.Count + 1) };
                g.Key = parentKey + "\u0001" + level + ":" + Convert.ToString(v, CultureInfo.InvariantCulture);
                g.Expanded = OptionsBehavior.AutoExpandAllGroups ^ mToggledGroups.Contains(g.Key);
                mGroups.Add(g);
                target.Add(g);
                if (level + 1 < mGrouped.Count)
                {
                    g.Groups = new List<GroupRow>();
                    BuildGroups(values, level + 1, i, j, g, g.Groups, g.Key);
                }
                i = j;
            }
        }

        bool HasGroupFooterSummaries()
        {
            foreach (var s in mGroupSummary) if (s.ShowInGroupColumnFooter != null && s.SummaryType != SummaryItemType.None) return true;
            return false;
        }

        void Flatten()
        {
            mDisplay.Clear(); mDisplayIndex.Clear();
            if (mGrouped.Count == 0)
            {
                for (int h = 0; h < mRows.Count; h++) { mDisplayIndex[h] = mDisplay.Count; mDisplay.Add(new DisplayRow(RowKind.Data, h, null)); }
                return;
            }
            bool footers = HasGroupFooterSummaries() && OptionsView.GroupFooterShowMode != GroupFooterShowMode.Hidden;
            foreach (var g in mRootGroups) FlattenGroup(g, footers, false);
        }

        void FlattenGroup(GroupRow g, bool footers, bool forceExpanded)
        {
            mDisplayIndex[g.Handle] = mDisplay.Count;
            mDisplay.Add(new DisplayRow(RowKind.Group, g.Handle, g));
            bool expanded = g.Expanded || forceExpanded;
            if (expanded)
            {
                if (g.Groups != null) foreach (var c in g.Groups) FlattenGroup(c, footers, forceExpanded);
                else for (int h = g.FirstRow; h < g.FirstRow + g.RowCount; h++) { mDisplayIndex[h] = mDisplay.Count; mDisplay.Add(new DisplayRow(RowKind.Data, h, g)); }
            }
            if (footers && (expanded || OptionsView.GroupFooterShowMode == GroupFooterShowMode.VisibleAlways))
                mDisplay.Add(new DisplayRow(RowKind.GroupFooter, g.Handle, g));
        }

        /// <summary>The rows to print: all groups expanded when the print options say so.</summary>
        internal List<KeyValuePair<int, int>> GetPrintRows(bool expandAll)
        {
            var saved = new List<DisplayRow>(mDisplay);
            var savedIndex = new Dictionary<int, int>(mDisplayIndex);
            if (expandAll && mGrouped.Count > 0)
            {
                mDisplay.Clear(); mDisplayIndex.Clear();
                bool footers = HasGroupFooterSummaries() && OptionsView.GroupFooterShowMode != GroupFooterShowMode.Hidden;
                foreach (var g in mRootGroups) FlattenGroup(g, footers, true);
            }
            var result = new List<KeyValuePair<int, int>>();
            foreach (var d in mDisplay) result.Add(new KeyValuePair<int, int>((int)d.Kind, d.Handle));
            mDisplay.Clear(); mDisplay.AddRange(saved);
            mDisplayIndex.Clear(); foreach (var kv in savedIndex) mDisplayIndex[kv.Key] = kv.Value;
            return result;
        }

        GroupRow GetGroup(int rowHandle)
        {
            if (rowHandle >= 0 || rowHandle == InvalidRowHandle) return null;
            int i = -rowHandle - 1;
            return i < mGroups.Count ? mGroups[i] : null;
        }

        void EnsureBuilt() { if (mDataDirty && !IsLockUpdate && !mBuilding && GridControl != null) BuildData(); }

        /// <summary>Number of data rows that pass the filter (group rows not counted).</summary>
        public int DataRowCount { get { EnsureBuilt(); return mRows.Count; } }

        public bool IsGroupRow(int rowHandle) => GetGroup(rowHandle) != null;

        /// <summary>The row handle of a data source row, or InvalidRowHandle when it is filtered out.</summary>
        public int GetRowHandle(int dataSourceIndex)
        {
            EnsureBuilt();
            return dataSourceIndex >= 0 && dataSourceIndex < mHandleOfList.Length ? mHandleOfList[dataSourceIndex] : InvalidRowHandle;
        }

        /// <summary>The data source index of a data row, or -1.</summary>
        public int GetDataSourceRowIndex(int rowHandle)
        {
            EnsureBuilt();
            return rowHandle >= 0 && rowHandle < mRows.Count ? mRows[rowHandle] : -1;
        }

        /// <summary>The data source object of a data row.</summary>
        public object GetRow(int rowHandle)
        {
            int i = GetDataSourceRowIndex(rowHandle);
            return i < 0 || mList == null ? null : mList[i];
        }

        /// <summary>The DataRow of a data row when the source is a DataTable or DataView.</summary>
        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row;

        public object GetRowCellValue(int rowHandle, GridColumn column)
        {
            EnsureBuilt();
            if (rowHandle >= 0 && rowHandle < mRows.Count) return GetListValue(mRows[rowHandle], column);
            var g = GetGroup(rowHandle);
            if (g != null && column == g.Column) return g.Value;
            return null;
        }

        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            var col = Columns[fieldName];
            if (col != null) return GetRowCellValue(rowHandle, col);
            EnsureBuilt();
            var pd = mProps?.Find(fieldName, true);
            if (pd == null || rowHandle < 0 || rowHandle >= mRows.Count) return null;
            return pd.GetValue(mList[mRows[rowHandle]]);
        }

        public int GetChildRowCount(int rowHandle)
        {
            var g = GetGroup(rowHandle);
            return g == null ? 0 : g.Groups?.Count ?? g.RowCount;
        }

        public int GetChildRowHandle(int rowHandle, int childIndex)
        {
            var g = GetGroup(rowHandle);
            if (g == null || childIndex < 0 || childIndex >= GetChildRowCount(rowHandle)) return InvalidRowHandle;
            return g.Groups != null ? g.Groups[childIndex].Handle : g.FirstRow + childIndex;
        }

        public object GetGroupRowValue(int rowHandle) => GetGroup(rowHandle)?.Value;

        /// <summary>True when a group summary of that type is kept for the field.</summary>
        public bool ColumnHasSummaryType(string fieldName, SummaryItemType summaryType)
        {
            foreach (var s in mGroupSummary) if (s.FieldName == fieldName && s.SummaryType == summaryType) return true;
            return false;
        }

        public virtual void ExpandAllGroups() { SetExpanded(g => true); }
        public virtual void CollapseAllGroups() { SetExpanded(g => false); }
        /// <summary>Collapses the groups of a level (and the deeper levels when recursive).</summary>
        public void CollapseGroupLevel(int level, bool recursive) { SetExpanded(g => g.Level == level || (recursive && g.Level > level) ? false : g.Expanded); }

        void SetExpanded(Func<GroupRow, bool> expanded)
        {
            EnsureBuilt();
            bool auto = OptionsBehavior.AutoExpandAllGroups;
            foreach (var g in mGroups)
            {
                g.Expanded = expanded(g);
                if (g.Expanded != auto) mToggledGroups.Add(g.Key); else mToggledGroups.Remove(g.Key);
            }
            Reflatten();
        }

        void ToggleGroup(GroupRow g)
        {
            g.Expanded = !g.Expanded;
            if (g.Expanded != OptionsBehavior.AutoExpandAllGroups) mToggledGroups.Add(g.Key); else mToggledGroups.Remove(g.Key);
            Reflatten();
            FocusedRowHandle = g.Handle;
        }

        void Reflatten()
        {
            int focused = FocusedRowHandle;
            Flatten();
            if (IsActive) UpdateHostRows();
            if (focused != InvalidRowHandle && mDisplayIndex.ContainsKey(focused)) FocusedRowHandle = focused;
        }

        #endregion

        #region Summaries

        /// <summary>Works out a summary over data rows FirstRow .. FirstRow+count-1.</summary>
        object CalcSummary(GridSummaryItem item, int first, int count, bool isGroup, int groupHandle)
        {
            if (item.SummaryType == SummaryItemType.None) return null;
            if (item.SummaryType == SummaryItemType.Custom)
            {
                var e = new CustomSummaryEventArgs(item, CustomSummaryProcess.Start, isGroup, groupHandle, null);
                CustomSummaryCalculate?.Invoke(this, e);
                for (int h = first; h < first + count; h++)
                {
                    // Each Calculate call is built without the loop's row handle h or that row's
                    // value, so a handler cannot tell which row it is adding; DevExpress gives
                    // every Calculate call the row's handle and field value.
                    e = new CustomSummaryEventArgs(item, CustomSummaryProcess.Calculate, isGroup, groupHandle, e.TotalValue);
                    CustomSummaryCalculate?.Invoke(this, e);
                }
                e = new CustomSummaryEventArgs(item, CustomSummaryProcess.Finalize, isGroup, groupHandle, e.TotalValue);
                CustomSummaryCalculate?.Invoke(this, e);
                return e.TotalValue;
            }
            var col = Columns[item.FieldName];
            PropertyDescriptor pd = col == null ? mProps?.Find(item.FieldName, true) : null;
            bool ignoreNull = OptionsBehavior.SummariesIgnoreNullValues;
            decimal sum = 0; int n = 0; object min = null, max = null; bool numeric = true;
            for (int h = first; h < first + count; h++)
            {
                object v = col != null ? GetListValue(mRows[h], col) : pd?.GetValue(mList[mRows[h]]);
                bool isNull = v == null || v is DBNull;
                if (isNull) { if (!ignoreNull && item.SummaryType == SummaryItemType.Count) n++; continue; }
                n++;
                if (min == null || DataCompare.Compare(v, min) < 0) min = v;
                if (max == null || DataCompare.Compare(v, max) > 0) max = v;
                if (numeric)
                {
                    try { sum += Convert.ToDecimal(v, CultureInfo.CurrentCulture); }
                    catch (Exception) { numeric = false; }
                }
            }
            switch (item.SummaryType)
            {
                case SummaryItemType.Sum: return numeric ? (object)sum : null;
                case SummaryItemType.Count: return n;
                case SummaryItemType.Average: return numeric && n > 0 ? (object)(sum / n) : null;
                case SummaryItemType.Min: return min;
                case SummaryItemType.Max: return max;
                default: return null;
            }
        }

        /// <summary>The value of a group summary for a group row.</summary>
        public object GetGroupSummaryValue(int rowHandle, GridGroupSummaryItem item)
        {
            EnsureBuilt();
            var g = GetGroup(rowHandle);
            if (g == null || item == null) return null;
            if (!mSummaryCache.TryGetValue(item, out var cache)) mSummaryCache[item] = cache = new Dictionary<int, object>();
            if (!cache.TryGetValue(rowHandle, out var v)) cache[rowHandle] = v = CalcSummary(item, g.FirstRow, g.RowCount, true, rowHandle);
            return v;
        }

        /// <summary>The text of the group summaries shown in a group row (those not under a column).</summary>
        public string GetGroupSummaryText(int rowHandle)
        {
            var parts = new List<string>();
            foreach (var s in mGroupSummary)
            {
                if (s.ShowInGroupColumnFooter != null || s.SummaryType == SummaryItemType.None) continue;
                string t = s.GetDisplayText(GetGroupSummaryValue(rowHandle, s), Columns[s.FieldName]);
                if (t.Length > 0) parts.Add(t);
            }
            return parts.Count == 0 ? "" : "(" + string.Join(", ", parts.ToArray()) + ")";
        }

        object GetTotalSummaryValue(GridSummaryItem item)
        {
            if (!mSummaryCache.TryGetValue(item, out var cache)) mSummaryCache[item] = cache = new Dictionary<int, object>();
            if (!cache.TryGetValue(InvalidRowHandle, out var v)) cache[InvalidRowHandle] = v = CalcSummary(item, 0, mRows.Count, false, InvalidRowHandle);
            return v;
        }

        /// <summary>The footer text of a column (its summaries).</summary>
        internal string GetFooterText(GridColumn column)
        {
            var parts = new List<string>();
            foreach (var s in column.Summary)
            {
                if (s.SummaryType == SummaryItemType.None) continue;
                string t = s.GetDisplayText(GetTotalSummaryValue(s), column);
                if (t.Length > 0) parts.Add(t);
            }
            return string.Join(" ", parts.ToArray());
        }

        /// <summary>The text under a column in a group footer.</summary>
        internal string GetGroupFooterText(int groupHandle, GridColumn column)
        {
            var parts = new List<string>();
            foreach (var s in mGroupSummary)
            {
                if (s.ShowInGroupColumnFooter != column || s.SummaryType == SummaryItemType.None) continue;
                string t = s.GetDisplayText(GetGroupSummaryValue(groupHandle, s), column);
                if (t.Length > 0) parts.Add(t);
            }
            return string.Join(" ", parts.ToArray());
        }

        #endregion

        #region Text and looks of cells

        /// <summary>The text shown for a value of a column: its editor's text, else its display format.</summary>
        internal string GetDisplayText(GridColumn column, object value)
        {
            if (column.ColumnEdit != null && !(column.ColumnEdit is RepositoryItemImageComboBox)) return column.ColumnEdit.GetDisplayText(value) ?? "";
            if (value == null || value is DBNull) return "";
            var f = column.DisplayFormat;
            if (!string.IsNullOrEmpty(f.FormatString) && f.FormatType != FormatType.None)
            {
                try { return f.GetDisplayText(value); } catch (FormatException) { }
            }
            return value is IFormattable fm ? fm.ToString(null, f.Format ?? CultureInfo.CurrentCulture) : Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        /// <summary>The default text of a group row: caption, value and summaries.</summary>
        internal string GetGroupRowText(int rowHandle)
        {
            var g = GetGroup(rowHandle);
            if (g == null) return "";
            string s = g.Column.Caption.Length > 0 ? g.Column.Caption + ": " : "";
            s += GetDisplayText(g.Column, g.Value);
            string sum = GetGroupSummaryText(rowHandle);
            return sum.Length > 0 ? s + " " + sum : s;
        }

        /// <summary>The look of a data cell: the row, the column, the format rules, then RowCellStyle.</summary>
        internal AppearanceObject GetCellAppearance(int rowHandle, GridColumn column, object value)
        {
            var a = new AppearanceObject();
            a.Assign(Appearance.Row);
            GridFormatRule.Merge(a, column.AppearanceCell);
            foreach (var r in mFormatRules)
            {
                if (r.Column == null || (!r.ApplyToRow && r.Column != column)) continue;
                if (r.IsFit(GetRowCellValue(rowHandle, r.Column))) r.ApplyTo(a);
            }
            RowCellStyle?.Invoke(this, new RowCellStyleEventArgs(rowHandle, column, value, a));
            return a;
        }

        /// <summary>The shown columns, in the order they appear.</summary>
        internal virtual List<GridColumn> DisplayColumns()
        {
            var list = new List<GridColumn>();
            foreach (GridColumn c in Columns)
                if (c.Visible && (OptionsView.ShowGroupedColumns || c.GroupIndex < 0)) list.Add(c);
            list.Sort((a, b) => a.RawVisibleIndex != b.RawVisibleIndex ? a.RawVisibleIndex.CompareTo(b.RawVisibleIndex) : Columns.IndexOf(a).CompareTo(Columns.IndexOf(b)));
            return list;
        }

        #endregion

        #region Focus and selection

        /// <summary>The focused row (a data row handle, a negative group row handle, or InvalidRowHandle).</summary>
        public int FocusedRowHandle
        {
            get
            {
                EnsureBuilt();
                if (mPendingFocus != InvalidRowHandle) return mPendingFocus;
                var cell = mHost?.CurrentCell;
                if (cell == null || cell.RowIndex < 0 || cell.RowIndex >= mDisplay.Count) return mHostlessFocus;
                var d = mDisplay[cell.RowIndex];
                return d.Kind == RowKind.GroupFooter ? InvalidRowHandle : d.Handle;
            }
            set
            {
                EnsureBuilt();
                mHostlessFocus = value;
                if (mHost == null || !IsActive) return;
                mPendingFocus = mHost.IsHandleCreated && mHost.Visible ? InvalidRowHandle : value;
                if (!mDisplayIndex.ContainsKey(value))
                {
                    // Expand the groups holding the row so that it can be shown.
                    GroupRow g = value >= 0 && value < mRows.Count ? FindGroupOfRow(value) : GetGroup(value)?.Parent;
                    bool changed = false;
                    for (; g != null; g = g.Parent) if (!g.Expanded) { g.Expanded = true; changed = true; if (OptionsBehavior.AutoExpandAllGroups) mToggledGroups.Remove(g.Key); else mToggledGroups.Add(g.Key); }
                    if (changed) { Flatten(); UpdateHostRows(); }
                    if (!mDisplayIndex.ContainsKey(value)) return;
                }
                int row = mDisplayIndex[value];
                if (mHost.ColumnCount == 0 || row >= mHost.RowCount) return;
                int col = mHost.CurrentCell?.ColumnIndex ?? FirstDataColumnIndex();
                if (col < 0) col = 0;
                try { mHost.CurrentCell = mHost.Rows[row].Cells[col]; } catch (Exception) { }
            }
        }
        int mHostlessFocus = InvalidRowHandle, mPendingFocus = InvalidRowHandle;

        GroupRow FindGroupOfRow(int handle)
        {
            GroupRow found = null;
            foreach (var g in mGroups)
                if (g.Groups == null && handle >= g.FirstRow && handle < g.FirstRow + g.RowCount) { found = g; break; }
            return found;
        }

        int FirstDataColumnIndex()
        {
            if (mHost == null) return -1;
            foreach (DataGridViewColumn c in mHost.Columns) if (c.Tag is GridColumn gc && gc != mSelectorColumn) return c.Index;
            return mHost.ColumnCount > 0 ? 0 : -1;
        }

        int FocusedListIndex() => GetDataSourceRowIndexQuiet(FocusedRowHandle);
        int GetDataSourceRowIndexQuiet(int handle) => handle >= 0 && handle < mRows.Count ? mRows[handle] : -1;

        /// <summary>The column of the focused cell.</summary>
        public GridColumn FocusedColumn
        {
            get
            {
                var cell = mHost?.CurrentCell;
                if (cell != null && mHost.Columns[cell.ColumnIndex].Tag is GridColumn c && c != mSelectorColumn) return c;
                var shown = DisplayColumns();
                return shown.Count > 0 ? shown[0] : null;
            }
        }

        /// <summary>The text shown in the focused cell.</summary>
        public string GetFocusedDisplayText()
        {
            var c = FocusedColumn;
            int h = FocusedRowHandle;
            if (c == null || h < 0) return "";
            return GetDisplayText(c, GetRowCellValue(h, c));
        }

        public bool IsMultiSelect => OptionsSelection.MultiSelect;
        bool CheckBoxSelector => OptionsSelection.MultiSelect && OptionsSelection.MultiSelectMode == GridMultiSelectMode.CheckBoxRowSelect;

        /// <summary>Number of selected data rows (the focused row when not multi-select).</summary>
        public int SelectedRowsCount => GetSelectedRows().Length;

        /// <summary>Handles of the selected data rows.</summary>
        public int[] GetSelectedRows()
        {
            EnsureBuilt();
            if (!IsMultiSelect)
            {
                int h = FocusedRowHandle;
                return h >= 0 && h < mRows.Count ? new[] { h } : new int[0];
            }
            var list = new List<int>();
            foreach (int i in mSelected) if (i < mHandleOfList.Length && mHandleOfList[i] != InvalidRowHandle) list.Add(mHandleOfList[i]);
            list.Sort();
            return list.ToArray();
        }

        /// <summary>Selects a row (focuses it when not multi-select).</summary>
        public void SelectRow(int rowHandle)
        {
            if (!IsMultiSelect) { FocusedRowHandle = rowHandle; return; }
            int i = GetDataSourceRowIndex(rowHandle);
            if (i >= 0 && mSelected.Add(i)) { mHost?.Invalidate(); RaiseSelectionChanged(); }
        }

        /// <summary>Selects a row that is not selected and unselects one that is (multi-select only).</summary>
        public void InvertRowSelection(int rowHandle)
        {
            if (!IsMultiSelect) return;
            int i = GetDataSourceRowIndex(rowHandle);
            if (i < 0) return;
            if (!mSelected.Remove(i)) mSelected.Add(i);
            mHost?.Invalidate();
            RaiseSelectionChanged();
        }

        bool IsRowSelected(int rowHandle)
        {
            if (!IsMultiSelect) return rowHandle == FocusedRowHandle;
            int i = GetDataSourceRowIndexQuiet(rowHandle);
            return i >= 0 && mSelected.Contains(i);
        }

        /// <summary>Scrolls so that a row is shown.</summary>
        public void MakeRowVisible(int rowHandle)
        {
            EnsureBuilt();
            if (mHost == null || !mDisplayIndex.TryGetValue(rowHandle, out int row)) return;
            if (row < mHost.FirstDisplayedScrollingRowIndex || row >= mHost.FirstDisplayedScrollingRowIndex + mHost.DisplayedRowCount(false))
                try { mHost.FirstDisplayedScrollingRowIndex = row; } catch (Exception) { }
        }

        public void MovePrev() => MoveBy(-1);
        public void MoveNext() => MoveBy(1);
        public void MovePrevPage() => MoveBy(-Math.Max(1, mHost?.DisplayedRowCount(false) ?? 1));
        public void MoveNextPage() => MoveBy(Math.Max(1, mHost?.DisplayedRowCount(false) ?? 1));
        public void MoveFirst() => MoveTo(0);
        public void MoveLast() => MoveTo(mDisplay.Count - 1);

        void MoveBy(int delta)
        {
            EnsureBuilt();
            int h = FocusedRowHandle;
            int row = h != InvalidRowHandle && mDisplayIndex.TryGetValue(h, out int r) ? r : -1;
            MoveTo(row < 0 ? 0 : row + delta);
        }

        void MoveTo(int row)
        {
            EnsureBuilt();
            if (mDisplay.Count == 0) return;
            row = Math.Max(0, Math.Min(mDisplay.Count - 1, row));
            if (mDisplay[row].Kind == RowKind.GroupFooter) row = row > 0 ? row - 1 : row;
            FocusedRowHandle = mDisplay[row].Handle;
            MakeRowVisible(mDisplay[row].Handle);
        }

        #endregion

        #region Geometry

        /// <summary>How far the view is scrolled sideways, in pixels.</summary>
        public int LeftCoord => mHost?.HorizontalScrollingOffset ?? 0;

        /// <summary>Geometry of the view as last shown.</summary>
        public GridViewInfo ViewInfo => (GridViewInfo)GetViewInfoCore();

        internal override BaseViewInfo GetViewInfoCore()
        {
            var vi = CreateViewInfo();
            FillViewInfo(vi);
            return vi;
        }
        internal virtual GridViewInfo CreateViewInfo() => new GridViewInfo();
        internal virtual void FillViewInfo(GridViewInfo vi)
        {
            vi.RowsInfo = new GridRowInfoCollection(GetRowInfo);
            if (mHost != null)
            {
                var r = mHost.DisplayRectangle;
                r.Offset(mHost.Location);
                if (mHost.ColumnHeadersVisible) { r.Y += mHost.ColumnHeadersHeight; r.Height -= mHost.ColumnHeadersHeight; }
                vi.ClientBounds = r;
                vi.ColumnRowHeight = mHost.ColumnHeadersVisible ? mHost.ColumnHeadersHeight : 0;
            }
            vi.ColumnPanelRowCount = 1;
        }

        /// <summary>The geometry of a shown row, in grid control coordinates (null when not shown).</summary>
        GridRowInfo GetRowInfo(int rowHandle)
        {
            if (mHost == null || !mDisplayIndex.TryGetValue(rowHandle, out int row) || row >= mHost.RowCount) return null;
            var bounds = mHost.GetRowDisplayRectangle(row, false);
            if (bounds.IsEmpty) return null;
            if (IsGroupRow(rowHandle))
            {
                if (mGroupInfos.TryGetValue(rowHandle, out var painted)) return painted;
                return MakeGroupInfo(mDisplay[row].Group, bounds);
            }
            bounds.Offset(mHost.Location);
            return new GridRowInfo { RowHandle = rowHandle, Bounds = bounds };
        }

        /// <summary>The geometry of a group row whose DataGridView row occupies rowBounds.</summary>
        GridGroupRowInfo MakeGroupInfo(GroupRow g, Rectangle rowBounds)
        {
            var o = mHost.Location;
            int left = mHost.RowHeadersVisible ? mHost.RowHeadersWidth : 0;
            var bounds = new Rectangle(o.X + left, o.Y + rowBounds.Y, mHost.DisplayRectangle.Width - left, rowBounds.Height);
            int indent = g.Level * LevelIndentPixels;
            int dataWidth = Math.Max(TotalColumnsWidth() - indent, bounds.Width - indent);
            var data = new Rectangle(bounds.X + indent - LeftCoord, bounds.Y, dataWidth, bounds.Height);
            int bs = Math.Min(11, bounds.Height - 4);
            var button = new Rectangle(data.X + 4, bounds.Y + (bounds.Height - bs) / 2, bs, bs);
            return new GridGroupRowInfo(g.Handle, g.Level, g.Column, GetGroupRowText(g.Handle), bounds, data, button, g.Expanded);
        }

        internal const int LevelIndentPixels = 18;

        int TotalColumnsWidth()
        {
            int w = 0;
            if (mHost != null) foreach (DataGridViewColumn c in mHost.Columns) if (c.Visible) w += c.Width;
            return w;
        }

        /// <summary>What is at a point of the grid control.</summary>
        public GridHitInfo CalcHitInfo(Point pt) => CalcHitInfoCore(pt, new GridHitInfo());
        internal GridHitInfo CalcHitInfo(int x, int y) => CalcHitInfo(new Point(x, y));

        internal T CalcHitInfoCore<T>(Point pt, T info) where T : GridHitInfo
        {
            info.RowHandle = InvalidRowHandle;
            info.HitPoint = pt;
            if (mHost == null || !mHost.Bounds.Contains(pt)) return info;
            var hp = new Point(pt.X - mHost.Left, pt.Y - mHost.Top);
            var ht = mHost.HitTest(hp.X, hp.Y);
            var col = ht.ColumnIndex >= 0 ? mHost.Columns[ht.ColumnIndex].Tag as GridColumn : null;
            if (ht.Type == DataGridViewHitTestType.ColumnHeader) { info.Column = col; info.Kind = HitKind.Column; return info; }
            if (ht.RowIndex < 0 || ht.RowIndex >= mDisplay.Count) return info;
            var d = mDisplay[ht.RowIndex];
            if (d.Kind == RowKind.GroupFooter) { info.Kind = HitKind.RowFooter; info.RowHandle = d.Handle; info.Column = col; return info; }
            info.RowHandle = d.Handle;
            info.Column = d.Kind == RowKind.Group ? d.Group.Column : col;
            info.InRow = ht.Type == DataGridViewHitTestType.Cell || ht.Type == DataGridViewHitTestType.RowHeader;
            info.InRowCell = d.Kind == RowKind.Data && ht.Type == DataGridViewHitTestType.Cell && col != null;
            info.Kind = d.Kind == RowKind.Group ? HitKind.GroupRow : info.InRowCell ? HitKind.RowCell : HitKind.Row;
            return info;
        }

        #endregion

        #region Showing the view in the grid control

        internal override void Activate()
        {
            if (GridControl == null || mHost != null) return;
            mHost = GridControl.Host;
            var h = mHost;
            h.CellValueNeeded += Host_CellValueNeeded;
            h.CellValuePushed += Host_CellValuePushed;
            h.CellFormatting += Host_CellFormatting;
            h.RowPrePaint += Host_RowPrePaint;
            h.CellPainting += Host_CellPainting;
            h.CellBeginEdit += Host_CellBeginEdit;
            h.CellMouseDown += Host_CellMouseDown;
            h.CellMouseClick += Host_CellMouseClick;
            h.CellMouseDoubleClick += Host_CellMouseDoubleClick;
            h.ColumnHeaderMouseClick += Host_ColumnHeaderMouseClick;
            h.Click += Host_Click;
            h.DoubleClick += Host_DoubleClick;
            h.KeyDown += Host_KeyDown;
            h.MouseMove += Host_MouseMove;
            h.MouseUp += Host_MouseUp;
            h.CurrentCellChanged += Host_CurrentCellChanged;
            h.Scroll += Host_Scroll;
            h.ColumnWidthChanged += Host_ColumnWidthChanged;
            h.ColumnDisplayIndexChanged += Host_ColumnDisplayIndexChanged;
            h.Resize += Host_Resize;
            h.VisibleChanged += Host_VisibleChanged;
            Appearance.Changed += Appearance_Changed;
            h.DialogKey = Host_DialogKey;
            mFooterPanel = new BufferedPanel { Dock = DockStyle.Bottom, Visible = false };
            mFooterPanel.Paint += FooterPanel_Paint;
            mFooterPanel.MouseUp += FooterPanel_MouseUp;
            GridControl.Controls.Add(mFooterPanel);
            AddHostPanels(GridControl);
            if (mOptionsFind.AlwaysVisible || mFindPanelShown) ShowFindPanel();
            h.BringToFront();
            mColumnsDirty = true;
            if (mDataDirty || mList == null) { mList = null; EnsureList(); if (Columns.Count == 0 && mProps != null && mProps.Count > 0) PopulateColumns(); BuildData(); }
            UpdateHost();
        }

        internal override void Deactivate()
        {
            if (mHost == null) return;
            CloseEditor(true);
            var h = mHost;
            h.CellValueNeeded -= Host_CellValueNeeded;
            h.CellValuePushed -= Host_CellValuePushed;
            h.CellFormatting -= Host_CellFormatting;
            h.RowPrePaint -= Host_RowPrePaint;
            h.CellPainting -= Host_CellPainting;
            h.CellBeginEdit -= Host_CellBeginEdit;
            h.CellMouseDown -= Host_CellMouseDown;
            h.CellMouseClick -= Host_CellMouseClick;
            h.CellMouseDoubleClick -= Host_CellMouseDoubleClick;
            h.ColumnHeaderMouseClick -= Host_ColumnHeaderMouseClick;
            h.Click -= Host_Click;
            h.DoubleClick -= Host_DoubleClick;
            h.KeyDown -= Host_KeyDown;
            h.MouseMove -= Host_MouseMove;
            h.MouseUp -= Host_MouseUp;
            h.CurrentCellChanged -= Host_CurrentCellChanged;
            h.Scroll -= Host_Scroll;
            h.ColumnWidthChanged -= Host_ColumnWidthChanged;
            h.ColumnDisplayIndexChanged -= Host_ColumnDisplayIndexChanged;
            h.Resize -= Host_Resize;
            h.VisibleChanged -= Host_VisibleChanged;
            Appearance.Changed -= Appearance_Changed;
            h.DialogKey = null;
            h.RowCount = 0;
            h.Columns.Clear();
            if (mFooterPanel != null) { mFooterPanel.Parent?.Controls.Remove(mFooterPanel); mFooterPanel.Dispose(); mFooterPanel = null; }
            if (mFindPanel != null) { mFindPanel.Parent?.Controls.Remove(mFindPanel); mFindPanel.Dispose(); mFindPanel = null; }
            RemoveHostPanels();
            HideCustomization();
            mHost = null;
        }

        /// <summary>Adds panels the view shows above its rows (the band header of a banded view).</summary>
        internal virtual void AddHostPanels(GridControl grid) { }
        internal virtual void RemoveHostPanels() { }
        internal virtual void InvalidateHostPanels() { }

        bool mUpdatingHost;

        /// <summary>Rebuilds the columns and rows of the DataGridView from the view.</summary>
        void UpdateHost()
        {
            if (mHost == null || IsLockUpdate || mUpdatingHost) return;
            if (mDataDirty) { BuildData(); return; }
            mUpdatingHost = true;
            try
            {
                CloseEditor(true);
                if (mColumnsDirty) RebuildHostColumns();
                ApplyHostOptions();
                UpdateHostRows();
            }
            finally { mUpdatingHost = false; }
        }

        void UpdateHostRows()
        {
            if (mHost == null) return;
            mGroupInfos.Clear();
            int first = mHost.RowCount > 0 ? mHost.FirstDisplayedScrollingRowIndex : 0;
            int height = mRowHeight > 0 ? mRowHeight : AutoRowHeight();
            if (mHost.RowCount != mDisplay.Count || mHost.RowTemplate.Height != height)
            {
                mHost.RowCount = 0;
                mHost.RowTemplate.Height = height;
                mHost.RowCount = mDisplay.Count;
            }
            if (first > 0 && first < mHost.RowCount) try { mHost.FirstDisplayedScrollingRowIndex = first; } catch (Exception) { }
            mHost.Invalidate();
            mFooterPanel?.Invalidate();
            InvalidateHostPanels();
        }

        /// <summary>Row height fitting the largest cell font (the fonts change with zooming).</summary>
        int AutoRowHeight()
        {
            var font = Appearance.Row.Options.UseFont ? Appearance.Row.Font : mHost.Font;
            int h = font.Height;
            foreach (var c in DisplayColumns()) if (c.AppearanceCell.Options.UseFont) h = Math.Max(h, c.AppearanceCell.Font.Height);
            if (Appearance.GroupRow.Options.UseFont) h = Math.Max(h, Appearance.GroupRow.Font.Height);
            return h + 9;
        }

        void RebuildHostColumns()
        {
            mColumnsDirty = false;
            var h = mHost;
            h.Columns.Clear();
            var cols = new List<DataGridViewColumn>();
            if (CheckBoxSelector)
            {
                var sel = new DataGridViewCheckBoxColumn
                {
                    Tag = mSelectorColumn, Width = Math.Max(20, OptionsSelection.CheckBoxSelectorColumnWidth),
                    HeaderText = "", Resizable = DataGridViewTriState.False, SortMode = DataGridViewColumnSortMode.NotSortable,
                    Frozen = false, ReadOnly = true,
                };
                cols.Add(sel);
            }
            bool autoWidth = OptionsView.ColumnAutoWidth;
            foreach (var c in DisplayColumns())
            {
                var dc = new DataGridViewTextBoxColumn
                {
                    Tag = c, HeaderText = c.HeaderText, Width = c.Width, MinimumWidth = 4,
                    SortMode = DataGridViewColumnSortMode.Programmatic, ReadOnly = c.ColumnEdit != null || !CanEdit(c), ValueType = typeof(object),
                };
                var ha = c.AppearanceHeader;
                if (ha.Options.UseFont) dc.HeaderCell.Style.Font = ha.Font;
                else if (Appearance.HeaderPanel.Options.UseFont) dc.HeaderCell.Style.Font = Appearance.HeaderPanel.Font;
                var headerLook = ha.Options.UseTextOptions ? ha : Appearance.HeaderPanel;
                dc.HeaderCell.Style.Alignment = ToAlignment(headerLook.TextOptions.HAlignment, headerLook.TextOptions.VAlignment);
                dc.HeaderCell.Style.WrapMode = headerLook.TextOptions.WordWrap == WordWrap.Wrap ? DataGridViewTriState.True : DataGridViewTriState.False;
                var fore = ha.Options.UseForeColor ? ha.ForeColor : Appearance.HeaderPanel.Options.UseForeColor ? Appearance.HeaderPanel.ForeColor : Color.Empty;
                var back = ha.Options.UseBackColor ? ha.BackColor : Appearance.HeaderPanel.Options.UseBackColor ? Appearance.HeaderPanel.BackColor : Color.Empty;
                if (!fore.IsEmpty) dc.HeaderCell.Style.ForeColor = fore;
                if (!back.IsEmpty) dc.HeaderCell.Style.BackColor = back;
                if (autoWidth) { dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill; dc.FillWeight = Math.Max(1, Math.Min(c.Width, 10000)); }
                var so = c.SortOrder;
                dc.HeaderCell.SortGlyphDirection = so == ColumnSortOrder.Ascending ? System.Windows.Forms.SortOrder.Ascending : so == ColumnSortOrder.Descending ? System.Windows.Forms.SortOrder.Descending : System.Windows.Forms.SortOrder.None;
                cols.Add(dc);
            }
            h.Columns.AddRange(cols.ToArray());
        }

        static DataGridViewContentAlignment ToAlignment(HorzAlignment ha, VertAlignment va)
        {
            int col = ha == HorzAlignment.Center ? 1 : ha == HorzAlignment.Far ? 2 : 0;
            int row = va == VertAlignment.Top ? 0 : va == VertAlignment.Bottom ? 2 : 1;
            return (DataGridViewContentAlignment)(1 << (row * 4 + col));
        }

        void ApplyHostOptions()
        {
            var h = mHost;
            if (h == null) return;
            h.RowHeadersVisible = OptionsView.ShowIndicator;
            h.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
            h.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving;
            h.SelectionMode = mFocusRectStyle == DrawFocusRectStyle.RowFocus || mFocusRectStyle == DrawFocusRectStyle.RowFullFocus || !OptionsSelection.EnableAppearanceFocusedCell
                ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.CellSelect;
            h.MultiSelect = false;
            bool horz = OptionsView.ShowHorizontalLines != DefaultBoolean.False, vert = OptionsView.ShowVerticalLines != DefaultBoolean.False;
            h.CellBorderStyle = horz && vert ? DataGridViewCellBorderStyle.Single : horz ? DataGridViewCellBorderStyle.SingleHorizontal : vert ? DataGridViewCellBorderStyle.SingleVertical : DataGridViewCellBorderStyle.None;
            var line = Appearance.HorzLine.Options.UseBackColor ? Appearance.HorzLine.BackColor : Appearance.VertLine.Options.UseBackColor ? Appearance.VertLine.BackColor : Color.Empty;
            if (!line.IsEmpty) h.GridColor = line;
            var hp = Appearance.HeaderPanel;
            h.ColumnHeadersDefaultCellStyle.Font = hp.Options.UseFont ? hp.Font : h.Font;
            if (hp.Options.UseBackColor && !hp.BackColor.IsEmpty) h.ColumnHeadersDefaultCellStyle.BackColor = hp.BackColor;
            if (hp.Options.UseForeColor && !hp.ForeColor.IsEmpty) h.ColumnHeadersDefaultCellStyle.ForeColor = hp.ForeColor;
            h.ColumnHeadersDefaultCellStyle.WrapMode = hp.TextOptions.WordWrap == WordWrap.Wrap || OptionsPrintMultiline ? DataGridViewTriState.True : DataGridViewTriState.False;
            if (mColumnPanelRowHeight > 0)
            {
                h.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
                h.ColumnHeadersHeight = mColumnPanelRowHeight;
            }
            else h.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            if (mRowHeight > 0 && h.RowTemplate.Height != mRowHeight) { h.RowTemplate.Height = mRowHeight; h.RowCount = 0; h.RowCount = mDisplay.Count; }
            h.DefaultCellStyle.SelectionBackColor = OptionsSelection.EnableAppearanceFocusedRow ? SystemColors.Highlight : SystemColors.Window;
            h.DefaultCellStyle.SelectionForeColor = OptionsSelection.EnableAppearanceFocusedRow ? SystemColors.HighlightText : SystemColors.ControlText;
            if (mFooterPanel != null)
            {
                mFooterPanel.Visible = OptionsView.ShowFooter;
                mFooterPanel.Height = FooterFont().Height + 10;
            }
            h.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
            h.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
        }
        bool OptionsPrintMultiline => false;

        Font FooterFont() => Appearance.FooterPanel.Options.UseFont ? Appearance.FooterPanel.Font : (mHost?.Font ?? Control.DefaultFont);

        void Host_CellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count) return;
            var d = mDisplay[e.RowIndex];
            var col = mHost.Columns[e.ColumnIndex].Tag as GridColumn;
            if (col == mSelectorColumn) { e.Value = d.Kind == RowKind.Data && IsRowSelected(d.Handle); return; }
            if (d.Kind != RowKind.Data || col == null) { e.Value = null; return; }
            e.Value = GetListValue(mRows[d.Handle], col);
        }

        void Host_CellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count) return;
            var d = mDisplay[e.RowIndex];
            if (d.Kind == RowKind.Data && mHost.Columns[e.ColumnIndex].Tag is GridColumn col && col != mSelectorColumn)
                SetListValue(mRows[d.Handle], col, e.Value);
        }

        void Host_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count) return;
            var d = mDisplay[e.RowIndex];
            var col = mHost.Columns[e.ColumnIndex].Tag as GridColumn;
            if (d.Kind != RowKind.Data || col == null || col == mSelectorColumn) return;
            var a = GetCellAppearance(d.Handle, col, e.Value);
            e.Value = GetDisplayText(col, e.Value);
            e.FormattingApplied = true;
            var st = e.CellStyle;
            if (a.Options.UseFont) st.Font = a.Font;
            if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) st.ForeColor = a.ForeColor;
            if (a.Options.UseBackColor && !a.BackColor.IsEmpty && a.BackColor.A > 0) st.BackColor = a.BackColor;
            bool numeric = col.ColumnEdit == null && IsNumericColumn(col);
            if (a.Options.UseTextOptions)
            {
                var ha = a.TextOptions.HAlignment == HorzAlignment.Default && numeric ? HorzAlignment.Far : a.TextOptions.HAlignment;
                st.Alignment = ToAlignment(ha, a.TextOptions.VAlignment);
                st.WrapMode = a.TextOptions.WordWrap == WordWrap.Wrap ? DataGridViewTriState.True : DataGridViewTriState.False;
            }
            else if (numeric) st.Alignment = DataGridViewContentAlignment.MiddleRight;
            bool selected = IsMultiSelect && IsRowSelected(d.Handle);
            if (selected) { st.BackColor = Blend(st.BackColor.IsEmpty ? SystemColors.Window : st.BackColor, SystemColors.Highlight); }
            if (!OptionsSelection.EnableAppearanceFocusedRow)
            {
                st.SelectionBackColor = st.BackColor.IsEmpty ? SystemColors.Window : st.BackColor;
                st.SelectionForeColor = st.ForeColor.IsEmpty ? SystemColors.ControlText : st.ForeColor;
            }
        }

        bool IsNumericColumn(GridColumn col)
        {
            if (col.UnboundType == UnboundColumnType.Decimal || col.UnboundType == UnboundColumnType.Integer) return true;
            var pd = Descriptor(col);
            return pd != null && IsNumeric(Nullable.GetUnderlyingType(pd.PropertyType) ?? pd.PropertyType);
        }
        static bool IsNumeric(Type t) => t == typeof(decimal) || t == typeof(double) || t == typeof(float) || t == typeof(int) || t == typeof(long) || t == typeof(short);
        static Color Blend(Color a, Color b) => Color.FromArgb((a.R * 2 + b.R) / 3, (a.G * 2 + b.G) / 3, (a.B * 2 + b.B) / 3);

        void Host_RowPrePaint(object sender, DataGridViewRowPrePaintEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count) return;
            var d = mDisplay[e.RowIndex];
            if (d.Kind == RowKind.Data)
            {
                if (mFocusRectStyle == DrawFocusRectStyle.None) e.PaintParts &= ~DataGridViewPaintParts.Focus;
                return;
            }
            if (mHost.RowHeadersVisible) e.PaintHeader(true);
            e.Handled = true;
            var g = e.Graphics;
            var state = g.Save();
            try
            {
                g.TranslateTransform(-mHost.Left, -mHost.Top);
                using (var cache = new GraphicsCache(g))
                {
                    if (d.Kind == RowKind.Group) PaintGroupRow(cache, d.Group, e.RowBounds, e.RowIndex);
                    else PaintGroupFooter(cache, d.Group, e.RowBounds, e.RowIndex);
                }
            }
            finally { g.Restore(state); }
        }

        /// <summary>Draws the image of an image combo box cell (the status column).</summary>
        void Host_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count || e.ColumnIndex < 0) return;
            var d = mDisplay[e.RowIndex];
            if (d.Kind != RowKind.Data || !(mHost.Columns[e.ColumnIndex].Tag is GridColumn col) || !(col.ColumnEdit is RepositoryItemImageComboBox ic)) return;
            e.Paint(e.CellBounds, e.PaintParts & ~DataGridViewPaintParts.ContentForeground);
            var item = ic.Items.GetItem(GetRowCellValue(d.Handle, col));
            var images = ic.SmallImages as ImageList;
            if (item != null && images != null && item.ImageIndex >= 0 && item.ImageIndex < images.Images.Count)
            {
                var img = images.Images[item.ImageIndex];
                int x = ic.GlyphAlignment == HorzAlignment.Far ? e.CellBounds.Right - img.Width - 2
                    : ic.GlyphAlignment == HorzAlignment.Near ? e.CellBounds.X + 2 : e.CellBounds.X + (e.CellBounds.Width - img.Width) / 2;
                e.Graphics.DrawImage(img, x, e.CellBounds.Y + (e.CellBounds.Height - img.Height) / 2, img.Width, img.Height);
            }
            e.Handled = true;
        }

        /// <summary>Text editing of a plain cell: only in an editable view, and ShowingEditor may stop it.</summary>
        void Host_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var col = mHost.Columns[e.ColumnIndex].Tag as GridColumn;
            if (e.RowIndex >= mDisplay.Count || mDisplay[e.RowIndex].Kind != RowKind.Data || col == null || col == mSelectorColumn
                || col.ColumnEdit != null || !CanEdit(col) || !RaiseShowingEditor()) e.Cancel = true;
        }

        void PaintGroupRow(GraphicsCache cache, GroupRow grp, Rectangle rowBounds, int rowIndex)
        {
            var info = MakeGroupInfo(grp, rowBounds);
            info.Cache = cache;
            var a = GetLevelStyle(grp.Level, true);
            if (!a.Options.UseBackColor) a.BackColor = SystemColors.ControlLight;
            bool focused = mHost.CurrentCell != null && mHost.CurrentCell.RowIndex == rowIndex;
            var painter = new GridViewPainter(a);
            var args = new RowObjectCustomDrawEventArgs(cache, painter, info, a, grp.Handle);
            CustomDrawGroupRow?.Invoke(this, args);
            if (!args.Handled)
            {
                a.DrawBackground(cache, info.Bounds);
                painter.DrawObject(info);
            }
            if (focused && mFocusRectStyle != DrawFocusRectStyle.None)
                ControlPaint.DrawFocusRectangle(cache.Graphics, Rectangle.Inflate(info.Bounds, -1, -1));
            if (rowBounds.Height > 0)
                using (var p = new Pen(mHost.GridColor)) cache.Graphics.DrawLine(p, info.Bounds.Left, info.Bounds.Bottom - 1, info.Bounds.Right, info.Bounds.Bottom - 1);
            mGroupInfos[grp.Handle] = info;
        }

        void PaintGroupFooter(GraphicsCache cache, GroupRow grp, Rectangle rowBounds, int rowIndex)
        {
            var o = mHost.Location;
            var a = new AppearanceObject();
            a.Assign(Appearance.GroupFooter);
            var bounds = new Rectangle(o.X, o.Y + rowBounds.Y, mHost.DisplayRectangle.Width, rowBounds.Height);
            if (a.Options.UseBackColor && !a.BackColor.IsEmpty && a.BackColor.A > 0) a.DrawBackground(cache, bounds);
            else cache.Graphics.FillRectangle(SystemBrushes.Window, bounds);
            var font = a.Options.UseFont ? a.Font : mHost.Font;
            var fore = a.Options.UseForeColor && !a.ForeColor.IsEmpty ? a.ForeColor : SystemColors.ControlText;
            foreach (DataGridViewColumn dc in mHost.Columns)
            {
                if (!(dc.Tag is GridColumn col) || col == mSelectorColumn) continue;
                string text = GetGroupFooterText(grp.Handle, col);
                if (text.Length == 0) continue;
                var r = mHost.GetCellDisplayRectangle(dc.Index, rowIndex, false);
                if (r.IsEmpty) continue;
                r.Offset(o);
                r.Inflate(-3, 0);
                TextRenderer.DrawText(cache.Graphics, text, font, r, fore, TextFormatFlags.Right | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis);
                if (a.Options.UseBorderColor && !a.BorderColor.IsEmpty && a.BorderColor.A > 0)
                    using (var p = new Pen(a.BorderColor)) cache.Graphics.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1);
            }
        }

        void FooterPanel_Paint(object sender, PaintEventArgs e)
        {
            if (mHost == null) return;
            var a = Appearance.FooterPanel;
            var g = e.Graphics;
            var back = a.Options.UseBackColor && !a.BackColor.IsEmpty && a.BackColor.A > 0 ? a.BackColor : SystemColors.Control;
            using (var b = new SolidBrush(back)) g.FillRectangle(b, mFooterPanel.ClientRectangle);
            var font = FooterFont();
            var fore = a.Options.UseForeColor && !a.ForeColor.IsEmpty ? a.ForeColor : SystemColors.ControlText;
            foreach (DataGridViewColumn dc in mHost.Columns)
            {
                if (!(dc.Tag is GridColumn col) || col == mSelectorColumn || !dc.Displayed) continue;
                string text = GetFooterText(col);
                if (text.Length == 0) continue;
                var r = mHost.GetColumnDisplayRectangle(dc.Index, false);
                var cell = new Rectangle(r.X + 2, 3, r.Width - 4, mFooterPanel.Height - 6);
                ControlPaint.DrawBorder3D(g, cell, Border3DStyle.SunkenOuter);
                cell.Inflate(-3, 0);
                TextRenderer.DrawText(g, text, font, cell, fore, TextFormatFlags.Right | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis);
            }
        }

        void FooterPanel_MouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Right || mHost == null) return;
            GridColumn col = null;
            foreach (DataGridViewColumn dc in mHost.Columns)
            {
                var r = mHost.GetColumnDisplayRectangle(dc.Index, false);
                if (e.X >= r.Left && e.X < r.Right) col = dc.Tag as GridColumn;
            }
            if (col == null || col == mSelectorColumn) return;
            var hit = new GridHitInfo { Column = col, RowHandle = InvalidRowHandle, Kind = HitKind.Footer };
            var menu = new DXPopupMenu();
            AddMenuItem(menu, "Sum", GridStringId.MenuFooterSum, (s, a) => SetFooterSummary(col, SummaryItemType.Sum));
            AddMenuItem(menu, "Min", GridStringId.MenuFooterMin, (s, a) => SetFooterSummary(col, SummaryItemType.Min));
            AddMenuItem(menu, "Max", GridStringId.MenuFooterMax, (s, a) => SetFooterSummary(col, SummaryItemType.Max));
            AddMenuItem(menu, "Count", GridStringId.MenuFooterCount, (s, a) => SetFooterSummary(col, SummaryItemType.Count));
            AddMenuItem(menu, "Average", GridStringId.MenuFooterAverage, (s, a) => SetFooterSummary(col, SummaryItemType.Average));
            AddMenuItem(menu, "None", GridStringId.MenuFooterNone, (s, a) => SetFooterSummary(col, SummaryItemType.None));
            ShowMenu(GridMenuType.Summary, menu, hit, mFooterPanel, e.Location);
        }

        void SetFooterSummary(GridColumn col, SummaryItemType type)
        {
            col.SummaryItem.SummaryType = type;
            if (col.SummaryItem.FieldName.Length == 0) col.SummaryItem.FieldName = col.FieldName;
            mSummaryCache.Clear();
            mFooterPanel?.Invalidate();
        }

        static void AddMenuItem(DXPopupMenu menu, string caption, GridStringId id, EventHandler click) =>
            menu.Items.Add(new DXMenuItem(caption, click) { Tag = id });

        void ShowMenu(GridMenuType type, DXPopupMenu menu, GridHitInfo hit, Control control, Point location)
        {
            var e = new PopupMenuShowingEventArgs(type, menu, hit);
            PopupMenuShowing?.Invoke(this, e);
            if (!e.Allow || e.Menu == null || e.Menu.Items.Count == 0) return;
            if (control is GridHost host) host.SuppressNextContextMenu = true;
            e.Menu.ShowPopup(control, location);
        }

        void Host_MouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Right) return;
            var pt = new Point(e.X + mHost.Left, e.Y + mHost.Top);
            var hit = CalcHitInfo(pt);
            if (hit.Kind == HitKind.Column && hit.Column != null && OptionsMenu.EnableColumnMenu)
            {
                var col = hit.Column;
                var menu = new DXPopupMenu();
                bool canSort = OptionsCustomization.AllowSort && col.OptionsColumn.AllowSort != DefaultBoolean.False;
                bool canGroup = col.OptionsColumn.AllowGroup != DefaultBoolean.False;
                AddMenuItem(menu, "Sort Ascending", GridStringId.MenuColumnSortAscending, (s, a) => { ClearSorting(); col.SortOrder = ColumnSortOrder.Ascending; });
                AddMenuItem(menu, "Sort Descending", GridStringId.MenuColumnSortDescending, (s, a) => { ClearSorting(); col.SortOrder = ColumnSortOrder.Descending; });
                AddMenuItem(menu, "Clear Sorting", GridStringId.MenuColumnClearSorting, (s, a) => ClearSorting());
                foreach (var i in menu.Items) i.Enabled = canSort;
                if (col.GroupIndex >= 0) AddMenuItem(menu, "Ungroup", GridStringId.MenuColumnUnGroup, (s, a) => col.GroupIndex = -1);
                else AddMenuItem(menu, "Group By This Column", GridStringId.MenuColumnGroup, (s, a) => col.Group());
                menu.Items[menu.Items.Count - 1].Enabled = canGroup;
                AddMenuItem(menu, "Best Fit", GridStringId.MenuColumnBestFit, (s, a) => BestFitColumns());
                AddMenuItem(menu, "Column Chooser", GridStringId.MenuColumnColumnCustomization, (s, a) => ShowCustomization());
                AddMenuItem(menu, "Find Panel", GridStringId.MenuColumnFindPanel, (s, a) => { if (IsFindPanelVisible) HideFindPanel(); else ShowFindPanel(); });
                ShowMenu(GridMenuType.Column, menu, hit, mHost, e.Location);
            }
            else if (hit.InRow)
                ShowMenu(IsGroupRow(hit.RowHandle) ? GridMenuType.Group : GridMenuType.Row, new DXPopupMenu(), hit, mHost, e.Location);
        }

        void Host_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count || e.Button != MouseButtons.Left) return;
            var d = mDisplay[e.RowIndex];
            if (d.Kind == RowKind.Group)
            {
                var pt = new Point(e.X, e.Y);
                var cr = mHost.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
                pt.Offset(cr.X + mHost.Left, cr.Y + mHost.Top);
                var info = mGroupInfos.TryGetValue(d.Handle, out var gi) ? gi : null;
                if (info != null && Rectangle.Inflate(info.ButtonBounds, 3, 3).Contains(pt)) ToggleGroup(d.Group);
                return;
            }
            var col = mHost.Columns[e.ColumnIndex].Tag as GridColumn;
            if (d.Kind != RowKind.Data || col == null) return;
            // The selector check box column is the only way the mouse changes the multi-row
            // selection in this stub, and CellSelect mode still selects whole rows; in DevExpress,
            // Ctrl+click and Shift+click also select rows when multi-select is on, and CellSelect
            // selects single cells.
            if (col == mSelectorColumn) { InvertRowSelection(d.Handle); return; }
            var item = col.ColumnEdit;
            if (item == null || !CanEdit(col)) return;
            var click = new Point(e.X, e.Y);
            BeginInvokeSafe(() =>
            {
                if (mHost == null || mHost.CurrentCell == null || mHost.CurrentCell.RowIndex != e.RowIndex || mHost.CurrentCell.ColumnIndex != e.ColumnIndex) return;
                if (item is RepositoryItemHyperLinkEdit link)
                {
                    if (link.SingleClick) OpenLink(link, d.Handle, col);
                    return;
                }
                // Only the Default and MouseDown modes open a repository editor from the mouse
                // here, so MouseUp, Click and MouseDownFocused leave F2 or Enter as the only way
                // to open it; DevExpress opens the editor on the mouse action each of those modes
                // names.
                if (OptionsBehavior.EditorShowMode == EditorShowMode.MouseDown || OptionsBehavior.EditorShowMode == EditorShowMode.Default)
                    ShowEditorAt(e.RowIndex, e.ColumnIndex, click);
            });
        }

        void BeginInvokeSafe(Action a)
        {
            if (mHost != null && mHost.IsHandleCreated) mHost.BeginInvoke(a); else a();
        }

        void OpenLink(RepositoryItemHyperLinkEdit link, int rowHandle, GridColumn col)
        {
            if (!RaiseShowingEditor()) return;
            link.RaiseOpenLink(this, new OpenLinkEventArgs(GetRowCellValue(rowHandle, col)));
        }

        bool CanEdit(GridColumn col) => OptionsBehavior.Editable && !OptionsBehavior.ReadOnly && col.OptionsColumn.AllowEdit;

        void Host_CellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count) return;
            var d = mDisplay[e.RowIndex];
            if (d.Kind != RowKind.Data) return;
            var col = mHost.Columns[e.ColumnIndex].Tag as GridColumn;
            if (col == null || col == mSelectorColumn) return;
            var cr = mHost.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
            var me = new MouseEventArgs(e.Button, e.Clicks, e.X + cr.X + mHost.Left, e.Y + cr.Y + mHost.Top, e.Delta);
            RaiseRowCellClick(new RowCellClickEventArgs(me, d.Handle, col));
        }

        /// <summary>Raises RowCellClick for a click on a data cell.</summary>
        protected virtual void RaiseRowCellClick(RowCellClickEventArgs e) => RowCellClick?.Invoke(this, e);

        void Host_CellMouseDoubleClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mDisplay.Count) return;
            var d = mDisplay[e.RowIndex];
            if (d.Kind == RowKind.Group) ToggleGroup(d.Group);
        }

        void Host_ColumnHeaderMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left || e.ColumnIndex < 0) return;
            var col = mHost.Columns[e.ColumnIndex].Tag as GridColumn;
            if (col == mSelectorColumn)
            {
                if (OptionsSelection.ShowCheckBoxSelectorInColumnHeader == DefaultBoolean.False) return;
                bool all = mSelected.Count < mRows.Count;
                mSelected.Clear();
                if (all) foreach (int i in mRows) mSelected.Add(i);
                mHost.Invalidate();
                RaiseSelectionChanged();
                return;
            }
            if (col == null || !OptionsCustomization.AllowSort || col.OptionsColumn.AllowSort == DefaultBoolean.False) return;
            // A click only switches between ascending and descending, so sorting by a column can
            // be removed only through Clear Sorting in the column menu; in DevExpress, Ctrl+click
            // on a header also removes that column's sorting.
            var order = col.SortOrder == ColumnSortOrder.Ascending ? ColumnSortOrder.Descending : ColumnSortOrder.Ascending;
            BeginUpdate();
            if ((Control.ModifierKeys & Keys.Shift) == 0 && col.GroupIndex < 0) ClearSorting();
            col.SortOrder = order;
            EndUpdate();
        }

        void Host_Click(object sender, EventArgs e) => RaiseClick(e);
        void Host_DoubleClick(object sender, EventArgs e) => RaiseDoubleClick(e);
        void Host_KeyDown(object sender, KeyEventArgs e)
        {
            RaiseKeyDown(e);
            if (e.Handled) return;
            var h = FocusedRowHandle;
            var g = GetGroup(h);
            if (g != null && ((e.KeyCode == Keys.Right || e.KeyCode == Keys.Add) && !g.Expanded || (e.KeyCode == Keys.Left || e.KeyCode == Keys.Subtract) && g.Expanded))
            {
                ToggleGroup(g);
                e.Handled = true;
            }
            else if (e.KeyCode == Keys.F2 || (e.KeyCode == Keys.Enter && mEditor == null))
            {
                var cell = mHost.CurrentCell;
                if (cell != null && h >= 0 && mHost.Columns[cell.ColumnIndex].Tag is GridColumn col && col.ColumnEdit != null && CanEdit(col) && !(col.ColumnEdit is RepositoryItemHyperLinkEdit))
                {
                    ShowEditorAt(cell.RowIndex, cell.ColumnIndex, null);
                    e.Handled = true;
                }
            }
        }
        void Host_MouseMove(object sender, MouseEventArgs e) =>
            RaiseMouseMove(new MouseEventArgs(e.Button, e.Clicks, e.X + mHost.Left, e.Y + mHost.Top, e.Delta));

        int mLastFocus = InvalidRowHandle;
        void Host_CurrentCellChanged(object sender, EventArgs e)
        {
            if (mEditor != null && (mHost.CurrentCell == null || !mDisplayIndex.TryGetValue(mEditorHandle, out int r) || mHost.CurrentCell.RowIndex != r
                || mHost.Columns[mHost.CurrentCell.ColumnIndex].Tag != mEditorColumn))
                CloseEditor(true);
            int h = FocusedRowHandle;
            if (h != mLastFocus)
            {
                mLastFocus = h;
                mHostlessFocus = h;
                if (!IsMultiSelect) RaiseSelectionChanged();
            }
        }

        void Host_Scroll(object sender, ScrollEventArgs e)
        {
            if (mEditor != null) CloseEditor(true);
            if (e.ScrollOrientation == ScrollOrientation.HorizontalScroll)
            {
                mFooterPanel?.Invalidate();
                InvalidateHostPanels();
                LeftCoordChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        void Appearance_Changed(object sender, EventArgs e)
        {
            mColumnsDirty = true;
            if (!IsLockUpdate && IsActive) UpdateHost();
        }

        /// <summary>A row focused before the grid was shown gets the focus when it shows.</summary>
        void Host_VisibleChanged(object sender, EventArgs e)
        {
            if (mHost == null || !mHost.Visible || mPendingFocus == InvalidRowHandle) return;
            BeginInvokeSafe(() =>
            {
                int wanted = mPendingFocus;
                mPendingFocus = InvalidRowHandle;
                if (mHost != null && wanted != InvalidRowHandle) { FocusedRowHandle = wanted; MakeRowVisible(wanted); }
            });
        }

        void Host_Resize(object sender, EventArgs e) { mFooterPanel?.Invalidate(); InvalidateHostPanels(); }

        void Host_ColumnWidthChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (e.Column.Tag is GridColumn c && c != mSelectorColumn && e.Column.AutoSizeMode != DataGridViewAutoSizeColumnMode.Fill) c.SetWidthQuiet(e.Column.Width);
            if (mEditor != null) PlaceEditor();
            mFooterPanel?.Invalidate();
            InvalidateHostPanels();
        }

        void Host_ColumnDisplayIndexChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (mUpdatingHost || mHost == null) return;
            BeginInvokeSafe(() =>
            {
                if (mHost == null || mUpdatingHost) return;
                var order = new List<GridColumn>();
                var dcs = new List<DataGridViewColumn>();
                foreach (DataGridViewColumn dc in mHost.Columns) dcs.Add(dc);
                dcs.Sort((a, b) => a.DisplayIndex.CompareTo(b.DisplayIndex));
                foreach (var dc in dcs) if (dc.Tag is GridColumn c && c != mSelectorColumn) order.Add(c);
                ApplyUserColumnOrder(order);
                mFooterPanel?.Invalidate();
                InvalidateHostPanels();
                ColumnPositionChanged?.Invoke(this, EventArgs.Empty);
            });
        }

        /// <summary>Takes the order the user gave the shown columns.</summary>
        internal virtual void ApplyUserColumnOrder(List<GridColumn> order)
        {
            for (int i = 0; i < order.Count; i++) order[i].RawVisibleIndex = i;
        }

        #endregion

        #region In-place editors

        bool Host_DialogKey(Keys key)
        {
            if (mEditor == null) return false;
            if (key == Keys.Escape) { CloseEditor(false); return true; }
            if (key == Keys.Enter) { CloseEditor(true); return true; }
            return false;
        }

        void ShowEditorAt(int rowIndex, int columnIndex, Point? click)
        {
            if (mHost == null || rowIndex < 0 || rowIndex >= mDisplay.Count) return;
            var d = mDisplay[rowIndex];
            var col = mHost.Columns[columnIndex].Tag as GridColumn;
            if (d.Kind != RowKind.Data || col?.ColumnEdit == null) return;
            if (mEditor != null && mEditorHandle == d.Handle && mEditorColumn == col) { ForwardClick(click, rowIndex, columnIndex); return; }
            CloseEditor(true);
            if (!RaiseShowingEditor()) return;
            var editor = col.ColumnEdit.CreateEditor();
            if (editor == null) return;
            mEditor = editor; mEditorColumn = col; mEditorHandle = d.Handle;
            SetEditorValueQuiet(editor, GetRowCellValue(d.Handle, col));
            editor.Font = mHost.Font;
            GridControl.Controls.Add(editor);
            PlaceEditor();
            editor.BringToFront();
            editor.Leave += Editor_Leave;
            editor.Focus();
            ForwardClick(click, rowIndex, columnIndex);
        }

        /// <summary>Gives an in-place editor its value without raising the item's change events.</summary>
        internal static void SetEditorValueQuiet(BaseEdit editor, object value)
        {
            var source = editor.SourceItem;
            editor.SourceItem = null;
            try { editor.EditValue = value; } finally { editor.SourceItem = source; }
        }

        /// <summary>Passes the mouse press that opened the editor on to the part of the editor under it (a button).</summary>
        void ForwardClick(Point? click, int rowIndex, int columnIndex)
        {
            if (click == null || mEditor == null) return;
            var cr = mHost.GetCellDisplayRectangle(columnIndex, rowIndex, false);
            var screen = mHost.PointToScreen(new Point(cr.X + click.Value.X, cr.Y + click.Value.Y));
            Control target = mEditor;
            for (var p = target.PointToClient(screen); ;)
            {
                var child = target.GetChildAtPoint(p, GetChildAtPointSkip.Invisible);
                if (child == null) break;
                target = child;
                p = target.PointToClient(screen);
            }
            if (target is Button b && b.Enabled)
            {
                var local = b.PointToClient(screen);
                var on = typeof(Control).GetMethod("OnMouseDown", BindingFlags.Instance | BindingFlags.NonPublic);
                on?.Invoke(b, new object[] { new MouseEventArgs(MouseButtons.Left, 1, local.X, local.Y, 0) });
                if (mEditor != null) b.PerformClick();
            }
        }

        void PlaceEditor()
        {
            if (mEditor == null || mHost == null || !mDisplayIndex.TryGetValue(mEditorHandle, out int row)) return;
            int colIndex = -1;
            foreach (DataGridViewColumn dc in mHost.Columns) if (dc.Tag == mEditorColumn) colIndex = dc.Index;
            if (colIndex < 0 || row >= mHost.RowCount) { CloseEditor(true); return; }
            var r = mHost.GetCellDisplayRectangle(colIndex, row, false);
            if (r.IsEmpty) { CloseEditor(true); return; }
            r.Offset(mHost.Location);
            mEditor.Bounds = r;
        }

        void Editor_Leave(object sender, EventArgs e)
        {
            BeginInvokeSafe(() => { if (mEditor != null && !mEditor.ContainsFocus) CloseEditor(true); });
        }

        /// <summary>Writes the value of the open cell editor to the data source.</summary>
        public void PostEditor()
        {
            if (mEditor == null || mEditorColumn == null) return;
            int i = GetDataSourceRowIndexQuiet(mEditorHandle);
            if (i < 0) return;
            SetListValue(i, mEditorColumn, mEditor.EditValue);
            if (mHost != null && mDisplayIndex.TryGetValue(mEditorHandle, out int row) && row < mHost.RowCount) mHost.InvalidateRow(row);
            mFooterPanel?.Invalidate();
        }

        /// <summary>Shows the data source's values again (in the open editor too when updateEditorValue).</summary>
        public void RefreshEditor(bool updateEditorValue)
        {
            if (mEditor != null && updateEditorValue) SetEditorValueQuiet(mEditor, GetRowCellValue(mEditorHandle, mEditorColumn));
            mSummaryCache.Clear();
            mHost?.Invalidate();
            mFooterPanel?.Invalidate();
        }

        void CloseEditor(bool post)
        {
            var ed = mEditor;
            if (ed == null) return;
            if (post) PostEditor();
            mEditor = null; mEditorColumn = null; mEditorHandle = InvalidRowHandle;
            ed.Leave -= Editor_Leave;
            bool hadFocus = ed.ContainsFocus;
            ed.Parent?.Controls.Remove(ed);
            ed.Dispose();
            if (hadFocus && mHost != null && mHost.CanFocus) mHost.Focus();
        }

        #endregion

        #region Find panel, customization, best fit

        protected virtual FindControl CreateFindPanel(object findPanelProperties) => new FindControl();

        public bool IsFindPanelVisible => mFindPanel != null && mFindPanel.Visible;

        public void ShowFindPanel()
        {
            mFindPanelShown = true;
            if (GridControl == null || !IsActive || mHost == null) return;
            if (mFindPanel == null)
            {
                mFindPanel = CreateFindPanel(null);
                mFindPanel.Dock = DockStyle.Top;
                mFindPanel.Box.TextChanged += (s, e) =>
                {
                    mFindText = mFindPanel?.Box.Text ?? "";
                    RefreshData();
                };
                GridControl.Controls.Add(mFindPanel);
                mFindPanel.SendToBack();
                mHost.BringToFront();
            }
            mFindPanel.Visible = true;
            mFindPanel.Box.Focus();
        }

        public void HideFindPanel()
        {
            mFindPanelShown = false;
            HideFindPanelCore();
        }

        void HideFindPanelCore()
        {
            if (mFindPanel == null || mOptionsFind.AlwaysVisible) return;
            mFindPanel.Visible = false;
            if (mFindText.Length > 0) { mFindPanel.Box.Text = ""; }
        }

        /// <summary>The column chooser while it is open, else null.</summary>
        public Form CustomizationForm => mCustomizationForm;

        /// <summary>Opens the column chooser: the columns that may be hidden, with a check for the shown ones.</summary>
        public void ShowCustomization()
        {
            if (mCustomizationForm != null) { mCustomizationForm.Activate(); return; }
            var form = new Form
            {
                Text = "Customization", FormBorderStyle = FormBorderStyle.SizableToolWindow, ShowInTaskbar = false,
                StartPosition = FormStartPosition.Manual, Size = new Size(200, 260),
            };
            // Every column allowed in the chooser is listed with a check box, checked when shown,
            // and checking one shows it; DevExpress's Customization Form instead lists only the
            // hidden columns, which are dragged onto the header panel to show them.
            var list = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true, IntegralHeight = false };
            foreach (GridColumn c in Columns)
                if (c.OptionsColumn.ShowInCustomizationForm) list.Items.Add(c, c.Visible);
            list.ItemCheck += (s, e) => ((GridColumn)list.Items[e.Index]).Visible = e.NewValue == CheckState.Checked;
            form.Controls.Add(list);
            form.FormClosed += (s, e) => mCustomizationForm = null;
            var owner = GridControl?.FindForm();
            if (GridControl != null)
            {
                var p = GridControl.PointToScreen(new Point(GridControl.Width - form.Width, GridControl.Height - form.Height));
                form.Location = p;
            }
            mCustomizationForm = form;
            if (owner != null) form.Show(owner); else form.Show();
        }

        public void HideCustomization()
        {
            var f = mCustomizationForm;
            mCustomizationForm = null;
            if (f != null && !f.IsDisposed) f.Close();
        }

        /// <summary>Sizes the shown columns to their captions and values.</summary>
        public void BestFitColumns()
        {
            EnsureList();
            var font = mHost?.Font ?? Control.DefaultFont;
            int n = Math.Min(mList?.Count ?? 0, 2000);
            foreach (var c in DisplayColumns())
            {
                var hf = c.AppearanceHeader.Options.UseFont ? c.AppearanceHeader.Font : Appearance.HeaderPanel.Options.UseFont ? Appearance.HeaderPanel.Font : font;
                int w = 0;
                foreach (var line in c.HeaderText.Split('\n')) w = Math.Max(w, TextRenderer.MeasureText(line.Trim(), hf).Width + 20);
                var cf = c.AppearanceCell.Options.UseFont ? c.AppearanceCell.Font : font;
                if (c.UnboundType == UnboundColumnType.Bound)
                    for (int i = 0; i < n; i++) w = Math.Max(w, TextRenderer.MeasureText(GetDisplayText(c, GetListValue(i, c)), cf).Width + 10);
                else w = Math.Max(w, 90);
                if (!mDataDirty)
                {
                    var ff = FooterFont();
                    if (OptionsView.ShowFooter) w = Math.Max(w, TextRenderer.MeasureText(GetFooterText(c), ff).Width + 14);
                    foreach (var g in mGroups) w = Math.Max(w, TextRenderer.MeasureText(GetGroupFooterText(g.Handle, c), ff).Width + 10);
                }
                c.SetWidthQuiet(Math.Min(w, 600));
            }
            mColumnsDirty = true;
            if (!IsLockUpdate && IsActive) UpdateHost();
        }

        #endregion

        protected override BaseViewPrintInfo CreatePrintInfoInstance(PrintInfoArgs args) => new GridViewPrintInfo(args);

        // Accessors the printing and export code uses.
        internal List<GridColumn> PrintColumns() => DisplayColumns();
        internal string GetCellText(int rowHandle, GridColumn column) => GetDisplayText(column, GetRowCellValue(rowHandle, column));
        internal int PrintRowKindData => (int)RowKind.Data;
        internal int PrintRowKindGroup => (int)RowKind.Group;
        internal int GroupLevel(int rowHandle) => GetGroup(rowHandle)?.Level ?? 0;
        internal GridColumn GroupColumn(int rowHandle) => GetGroup(rowHandle)?.Column;
        internal Font HostFont => mHost?.Font ?? GridControl?.Font ?? Control.DefaultFont;

        protected override void Dispose(bool disposing)
        {
            if (disposing) HideCustomization();
            base.Dispose(disposing);
        }
    }

    /// <summary>A panel painted without flicker.</summary>
    internal class BufferedPanel : Panel
    {
        public BufferedPanel() { DoubleBuffered = true; ResizeRedraw = true; }
    }

    /// <summary>Draws the group rows and band headers of the views.</summary>
    internal class GridViewPainter : ObjectPainter
    {
        readonly AppearanceObject mAppearance;
        public GridViewPainter(AppearanceObject appearance) { mAppearance = appearance; }

        public override void DrawObject(ObjectInfoArgs e)
        {
            var g = e?.Graphics;
            if (g == null) return;
            if (e is GridGroupRowInfo gi)
            {
                var b = gi.ButtonBounds;
                if (b.Width > 0)
                {
                    g.FillRectangle(Brushes.White, b);
                    g.DrawRectangle(SystemPens.ControlDark, b.X, b.Y, b.Width - 1, b.Height - 1);
                    int my = b.Y + b.Height / 2, mx = b.X + b.Width / 2;
                    g.DrawLine(SystemPens.ControlText, b.X + 2, my, b.Right - 3, my);
                    if (!gi.Expanded) g.DrawLine(SystemPens.ControlText, mx, b.Y + 2, mx, b.Bottom - 3);
                }
                var text = (gi.GroupText ?? "").Replace("[#image]", "");
                var r = new Rectangle(b.Right + 6, gi.Bounds.Y, Math.Max(0, gi.Bounds.Right - b.Right - 6), gi.Bounds.Height);
                var fore = mAppearance.Options.UseForeColor && !mAppearance.ForeColor.IsEmpty ? mAppearance.ForeColor : SystemColors.ControlText;
                TextRenderer.DrawText(g, text, mAppearance.Font, r, fore, TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
                return;
            }
            if (e is DevExpress.XtraGrid.Views.BandedGrid.ViewInfo.GridBandInfoArgs bi)
            {
                var back = mAppearance.Options.UseBackColor && !mAppearance.BackColor.IsEmpty ? mAppearance.BackColor : SystemColors.Control;
                using (var br = new SolidBrush(back)) g.FillRectangle(br, bi.Bounds);
                var border = mAppearance.Options.UseBorderColor && !mAppearance.BorderColor.IsEmpty ? mAppearance.BorderColor : SystemColors.ControlDark;
                using (var p = new Pen(border)) g.DrawRectangle(p, bi.Bounds.X, bi.Bounds.Y, bi.Bounds.Width - 1, bi.Bounds.Height - 1);
                if (!string.IsNullOrEmpty(bi.Caption))
                    using (var fb = new SolidBrush(mAppearance.Options.UseForeColor && !mAppearance.ForeColor.IsEmpty ? mAppearance.ForeColor : SystemColors.ControlText))
                    using (var sf = mAppearance.GetStringFormat())
                        g.DrawString(bi.Caption, mAppearance.Font, fb, bi.CaptionRect, sf);
                return;
            }
            base.DrawObject(e);
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    internal enum HitKind { None, RowCell, Row, GroupRow, Column, Footer, RowFooter, Band }

    /// <summary>What is at a point of a grid view.</summary>
    public class GridHitInfo
    {
        public GridHitInfo() { }
        public int RowHandle { get; internal set; } = GridView.InvalidRowHandle;
        public GridColumn Column { get; internal set; }
        public bool InRow { get; internal set; }
        public bool InRowCell { get; internal set; }
        internal Point HitPoint { get; set; }
        internal HitKind Kind { get; set; }
    }

    /// <summary>Geometry of a grid view as last shown.</summary>
    public class GridViewInfo : BaseViewInfo
    {
        public GridViewInfo() { }
        /// <summary>Horizontal offset of each group level, in pixels.</summary>
        public int LevelIndent => GridView.LevelIndentPixels;
        public GridRowInfoCollection RowsInfo { get; internal set; } = new GridRowInfoCollection(h => null);
        internal int ColumnRowHeight { get; set; }
        internal int ColumnPanelRowCount { get; set; }
    }

    /// <summary>The shown rows of a view.</summary>
    public class GridRowInfoCollection
    {
        readonly Func<int, GridRowInfo> mGet;
        internal GridRowInfoCollection(Func<int, GridRowInfo> get) { mGet = get; }
        /// <summary>Geometry of a shown row, or null when the row is not shown.</summary>
        public GridRowInfo GetInfoByHandle(int rowHandle) => mGet(rowHandle);
    }

    /// <summary>Geometry of a shown row, in grid control coordinates.</summary>
    public class GridRowInfo : ObjectInfoArgs
    {
        public GridRowInfo() { }
        public int RowHandle { get; internal set; }
    }

    /// <summary>A group row: its text, the area of its data part and of its expand button.</summary>
    public class GridGroupRowInfo : GridRowInfo
    {
        internal GridGroupRowInfo(int rowHandle, int level, GridColumn column, string groupText, Rectangle bounds, Rectangle dataBounds, Rectangle buttonBounds, bool expanded)
        {
            RowHandle = rowHandle; Level = level; Column = column; GroupText = groupText; Bounds = bounds;
            DataBounds = dataBounds; ButtonBounds = buttonBounds; Expanded = expanded;
        }
        internal int Level { get; }
        public GridColumn Column { get; }
        public string GroupText { get; set; }
        public Rectangle DataBounds { get; }
        public Rectangle ButtonBounds { get; set; }
        internal bool Expanded { get; }
    }
}
