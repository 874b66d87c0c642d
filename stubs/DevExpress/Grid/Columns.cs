// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.XtraGrid.Columns - the columns of a grid view, their options,
// the sort list and the read-only list of grouped columns.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid.Columns
{
    /// <summary>A column of a grid view: a data field (or an unbound value), its caption, look, editor, sorting and grouping.</summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public class GridColumn : Component
    {
        internal ColumnView mView;
        string mFieldName = "", mCaption = "";
        bool mVisible;
        int mVisibleIndex = -1, mWidth = 75, mGroupIndex = -1;
        RepositoryItem mColumnEdit;
        UnboundColumnType mUnboundType = UnboundColumnType.Bound;
        readonly FormatInfo mDisplayFormat = new FormatInfo();
        readonly AppearanceObject mAppearanceCell = new AppearanceObject();
        readonly AppearanceObject mAppearanceHeader = new AppearanceObject();
        readonly OptionsColumn mOptionsColumn = new OptionsColumn();
        readonly OptionsColumnFilter mOptionsFilter = new OptionsColumnFilter();
        readonly GridColumnSummaryItemCollection mSummary = new GridColumnSummaryItemCollection();
        ColumnSortMode mSortMode;
        internal PropertyDescriptor Descriptor;

        public GridColumn()
        {
            mAppearanceCell.Changed += (s, e) => mView?.OnColumnLookChanged();
            mAppearanceHeader.Changed += (s, e) => mView?.OnColumnLayoutChanged();
        }

        /// <summary>Name of the data field shown (or of the unbound value).</summary>
        public string FieldName
        {
            get => mFieldName;
            set { mFieldName = value ?? ""; Descriptor = null; mView?.OnColumnLayoutChanged(); }
        }
        public string Caption { get => mCaption; set { mCaption = value ?? ""; mView?.OnColumnLayoutChanged(); } }
        /// <summary>Text of the header: the caption, or the field name when there is none.</summary>
        internal string HeaderText => mOptionsColumn.ShowCaption ? (mCaption.Length > 0 ? mCaption : mFieldName) : "";

        /// <summary>Whether the column is shown; hiding it sets VisibleIndex to -1.</summary>
        public virtual bool Visible
        {
            get => mVisible;
            set
            {
                if (mVisible == value) return;
                mVisible = value;
                if (!value) mVisibleIndex = -1;
                else if (mVisibleIndex < 0) mVisibleIndex = mView == null ? 0 : mView.NextVisibleIndex(this);
                mView?.OnColumnLayoutChanged();
            }
        }

        /// <summary>Position among the shown columns; -1 hides the column.</summary>
        public int VisibleIndex
        {
            get => mVisible ? mVisibleIndex : -1;
            set
            {
                if (value < 0) { mVisibleIndex = -1; mVisible = false; }
                else { mVisible = true; mVisibleIndex = value; mView?.PlaceVisibleIndex(this, value); }
                mView?.OnColumnLayoutChanged();
            }
        }
        internal int RawVisibleIndex { get => mVisibleIndex; set => mVisibleIndex = value; }

        public int Width { get => mWidth; set { mWidth = Math.Max(1, value); mView?.OnColumnLayoutChanged(); } }
        internal void SetWidthQuiet(int width) => mWidth = Math.Max(1, width);

        public object Tag { get; set; }

        public FormatInfo DisplayFormat => mDisplayFormat;
        public AppearanceObject AppearanceCell => mAppearanceCell;
        public AppearanceObject AppearanceHeader => mAppearanceHeader;
        public OptionsColumn OptionsColumn => mOptionsColumn;
        public OptionsColumnFilter OptionsFilter => mOptionsFilter;

        /// <summary>The editor shown for the cells of this column (null: plain text).</summary>
        public RepositoryItem ColumnEdit { get => mColumnEdit; set { mColumnEdit = value; mView?.OnColumnLookChanged(); } }

        /// <summary>Bound takes values from the data source; any other type asks CustomUnboundColumnData.</summary>
        public UnboundColumnType UnboundType { get => mUnboundType; set { mUnboundType = value; mView?.OnDataLayoutChanged(); } }

        public ColumnSortMode SortMode { get => mSortMode; set { mSortMode = value; mView?.OnDataLayoutChanged(); } }

        /// <summary>Position in the view's sort list, or -1 when not sorted.</summary>
        public int SortIndex
        {
            get => mView == null ? -1 : mView.SortInfo.IndexOf(this);
            set => mView?.SortInfo.SetSortIndex(this, value);
        }

        public ColumnSortOrder SortOrder
        {
            get => mView == null ? ColumnSortOrder.None : mView.SortInfo.GetOrder(this);
            set => mView?.SortInfo.SetOrder(this, value);
        }

        /// <summary>Level at which the rows are grouped by this column, or -1.</summary>
        public int GroupIndex
        {
            get => mGroupIndex;
            set { if (mView != null) mView.SetGroupIndex(this, value); else mGroupIndex = value; }
        }
        internal void SetGroupIndexQuiet(int index) => mGroupIndex = index;

        /// <summary>Groups the rows by this column after the columns already grouped.</summary>
        public void Group() { if (mGroupIndex < 0) GroupIndex = mView == null ? 0 : mView.GroupCountInternal; }

        /// <summary>Summaries shown under this column in the footer.</summary>
        public GridColumnSummaryItemCollection Summary => mSummary;

        /// <summary>The first footer summary of this column (made on first use).</summary>
        public GridColumnSummaryItem SummaryItem
        {
            get
            {
                if (mSummary.Count == 0) { var i = new GridColumnSummaryItem { FieldName = mFieldName }; mSummary.Add(i); }
                return mSummary[0];
            }
        }

        /// <summary>Index of the column in the view's Columns, or -1 (the check-box selector column).</summary>
        public int AbsoluteIndex => mView == null ? -1 : mView.Columns.IndexOf(this);

        public override string ToString() => mCaption.Length > 0 ? mCaption : mFieldName;
    }

    /// <summary>What the user may do with a column.</summary>
    public class OptionsColumn
    {
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool ShowCaption { get; set; } = true;
        public DefaultBoolean AllowSort { get; set; } = DefaultBoolean.Default;
        public DefaultBoolean AllowGroup { get; set; } = DefaultBoolean.Default;
        internal bool AllowEdit { get; set; } = true;
    }

    public class OptionsColumnFilter
    {
        public bool AllowFilter { get; set; } = true;
    }

    /// <summary>The columns of a view.</summary>
    public class GridColumnCollection : CollectionBase
    {
        readonly ColumnView mView;
        public GridColumnCollection(ColumnView view) { mView = view; }
        internal ColumnView View => mView;

        public GridColumn this[int index] => (GridColumn)List[index];
        /// <summary>The column showing a field, or null.</summary>
        public GridColumn this[string fieldName]
        {
            get
            {
                foreach (GridColumn c in List) if (c.FieldName == fieldName) return c;
                foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
                return null;
            }
        }

        /// <summary>Makes a new column of the view's kind.</summary>
        protected virtual GridColumn CreateColumn() => new GridColumn();

        /// <summary>Adds a new hidden column.</summary>
        public GridColumn Add()
        {
            var c = CreateColumn();
            Add(c);
            return c;
        }
        /// <summary>Adds a column (nothing if it is already there).</summary>
        internal void Add(GridColumn column)
        {
            if (column == null || List.Contains(column)) return;
            List.Add(column);
        }
        internal int IndexOf(GridColumn column) => List.IndexOf(column);
        internal bool Contains(GridColumn column) => List.Contains(column);
        internal void Remove(GridColumn column) { if (List.Contains(column)) List.Remove(column); }

        protected override void OnInsertComplete(int index, object value)
        {
            base.OnInsertComplete(index, value);
            var c = (GridColumn)value;
            c.mView = mView;
            if (c.Visible && c.RawVisibleIndex < 0) c.RawVisibleIndex = mView.NextVisibleIndex(c);
            mView?.OnColumnAdded(c);
        }
        protected override void OnRemoveComplete(int index, object value)
        {
            base.OnRemoveComplete(index, value);
            var c = (GridColumn)value;
            mView?.OnColumnRemoved(c);
            c.mView = null;
        }
        protected override void OnClearComplete()
        {
            base.OnClearComplete();
            mView?.OnColumnsCleared();
        }
    }

    /// <summary>A read-only list of columns (the grouped columns, in group order).</summary>
    public class GridColumnReadOnlyCollection : IEnumerable<GridColumn>
    {
        readonly List<GridColumn> mItems;
        internal GridColumnReadOnlyCollection(List<GridColumn> items) { mItems = items; }
        public int Count => mItems.Count;
        public GridColumn this[int index] => mItems[index];
        public IEnumerator<GridColumn> GetEnumerator() => mItems.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => mItems.GetEnumerator();
    }

    /// <summary>A column and the direction it sorts the rows.</summary>
    public class GridColumnSortInfo
    {
        internal GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public ColumnSortOrder SortOrder { get; internal set; }
    }

    /// <summary>The columns that sort the rows, first to last; grouped columns always come first.</summary>
    public class GridColumnSortInfoCollection : IEnumerable<GridColumnSortInfo>
    {
        readonly ColumnView mView;
        readonly List<GridColumnSortInfo> mItems = new List<GridColumnSortInfo>();
        internal GridColumnSortInfoCollection(ColumnView view) { mView = view; }

        internal int Count => mItems.Count;
        internal GridColumnSortInfo this[int index] => mItems[index];

        /// <summary>Sorts by a column at a position of the list (moves it there if already sorting).</summary>
        public void Insert(int index, GridColumn column, ColumnSortOrder sortOrder)
        {
            if (column == null) return;
            int groups = mView.GroupCountInternal;
            if (column.GroupIndex >= 0)
            {
                var si = Find(column);
                if (si != null && sortOrder != ColumnSortOrder.None) si.SortOrder = sortOrder;
                mView.OnSortChanged();
                return;
            }
            Remove(column);
            if (sortOrder == ColumnSortOrder.None) { mView.OnSortChanged(); return; }
            index = Math.Max(groups, Math.Min(index, mItems.Count));
            mItems.Insert(index, new GridColumnSortInfo(column, sortOrder));
            mView.OnSortChanged();
        }

        internal GridColumnSortInfo Find(GridColumn column)
        {
            foreach (var s in mItems) if (s.Column == column) return s;
            return null;
        }
        internal int IndexOf(GridColumn column)
        {
            for (int i = 0; i < mItems.Count; i++) if (mItems[i].Column == column) return i;
            return -1;
        }
        internal ColumnSortOrder GetOrder(GridColumn column) => Find(column)?.SortOrder ?? ColumnSortOrder.None;
        internal bool Remove(GridColumn column)
        {
            int i = IndexOf(column);
            if (i < 0) return false;
            mItems.RemoveAt(i);
            return true;
        }

        internal void SetOrder(GridColumn column, ColumnSortOrder order)
        {
            var si = Find(column);
            if (order == ColumnSortOrder.None)
            {
                if (column.GroupIndex < 0 && si != null) mItems.Remove(si);
            }
            else if (si != null) si.SortOrder = order;
            else mItems.Add(new GridColumnSortInfo(column, order));
            mView.OnSortChanged();
        }

        internal void SetSortIndex(GridColumn column, int index)
        {
            if (index < 0)
            {
                if (column.GroupIndex >= 0) return;
                if (Remove(column)) mView.OnSortChanged();
                return;
            }
            var order = GetOrder(column);
            Insert(index, column, order == ColumnSortOrder.None ? ColumnSortOrder.Ascending : order);
        }

        /// <summary>Removes the sorting of every column that is not grouped.</summary>
        internal void ClearNonGrouped()
        {
            mItems.RemoveAll(s => s.Column.GroupIndex < 0);
        }

        /// <summary>Puts the grouped columns at the head of the list, in group order.</summary>
        internal void Normalize(IList<GridColumn> grouped)
        {
            var head = new List<GridColumnSortInfo>();
            foreach (var g in grouped)
            {
                var si = Find(g);
                if (si != null) mItems.Remove(si);
                head.Add(si ?? new GridColumnSortInfo(g, ColumnSortOrder.Ascending));
            }
            mItems.InsertRange(0, head);
        }
        internal void RemoveColumn(GridColumn column) => Remove(column);

        public IEnumerator<GridColumnSortInfo> GetEnumerator() => new List<GridColumnSortInfo>(mItems).GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
}
