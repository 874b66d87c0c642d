// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.XtraGrid.Views.Base - the view base classes (BaseView, ColumnView),
// their option sets, appearances and the event arguments of cells, sorting, filtering and drawing.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Printing;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraGrid.Views.Base
{
    /// <summary>A way of showing a grid's data. Only the grid's MainView is shown.</summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public abstract class BaseView : Component, ISupportInitialize
    {
        GridControl mGrid;
        BaseViewAppearanceCollection mAppearance;
        ViewPrintOptionsBase mOptionsPrint;
        readonly UserLookAndFeel mLookAndFeel = new UserLookAndFeel();
        int mUpdate;
        internal bool IsDefaultView;

        protected BaseView() { }

        /// <summary>The grid that shows this view.</summary>
        public GridControl GridControl
        {
            get => mGrid;
            set
            {
                if (mGrid == value) return;
                if (mGrid != null && mGrid.MainView == this) Deactivate();
                mGrid = value;
                if (value != null && !value.ViewCollection.Contains(this)) value.ViewCollection.Add(this);
            }
        }

        public string Name { get; set; } = "";

        /// <summary>Name of the kind of view (a registrator of the same name creates it).</summary>
        protected virtual string ViewName => "BaseView";

        public virtual string PaintStyleName { get; set; } = "Default";

        public UserLookAndFeel LookAndFeel => mLookAndFeel;
        public BorderStyles BorderStyle { get; set; } = BorderStyles.Default;

        /// <summary>The appearances of the parts of the view.</summary>
        public BaseViewAppearanceCollection Appearance => mAppearance ?? (mAppearance = CreateAppearances());
        protected virtual BaseViewAppearanceCollection CreateAppearances() => new BaseViewAppearanceCollection();

        public ViewPrintOptionsBase OptionsPrint => mOptionsPrint ?? (mOptionsPrint = CreateOptionsPrint());
        protected virtual ViewPrintOptionsBase CreateOptionsPrint() => new ViewPrintOptionsBase();

        /// <summary>True while the view is being printed or exported.</summary>
        public bool IsPrinting { get; internal set; }

        /// <summary>Makes the object that lays the view out for printing.</summary>
        protected virtual BaseViewPrintInfo CreatePrintInfoInstance(PrintInfoArgs args) => new BaseViewPrintInfo(args);
        internal BaseViewPrintInfo CreatePrintInfo(PrintInfoArgs args) => CreatePrintInfoInstance(args);

        /// <summary>Writes the rows shown to an Excel workbook (.xls).</summary>
        public void ExportToXls(string filePath, XlsExportOptions options) => XlsExport.Export(this, filePath, options ?? new XlsExportOptions());

        /// <summary>Geometry of the view as last shown.</summary>
        public BaseViewInfo GetViewInfo() => GetViewInfoCore();
        internal virtual BaseViewInfo GetViewInfoCore() => new BaseViewInfo();

        /// <summary>Stops updating the display until the matching EndUpdate.</summary>
        public virtual void BeginUpdate() => mUpdate++;
        public virtual void EndUpdate()
        {
            if (mUpdate > 0 && --mUpdate == 0) OnEndUpdate();
        }
        protected internal bool IsLockUpdate => mUpdate > 0;
        internal virtual void OnEndUpdate() { }

        /// <summary>Gives the grid the focus.</summary>
        public void Focus() => mGrid?.Focus();

        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event MouseEventHandler MouseMove;
        internal void RaiseClick(EventArgs e) => Click?.Invoke(this, e);
        internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        internal void RaiseMouseMove(MouseEventArgs e) => MouseMove?.Invoke(this, e);

        /// <summary>True when this is the view the grid shows.</summary>
        internal bool IsActive => mGrid != null && mGrid.MainView == this;
        internal virtual void Activate() { }
        internal virtual void Deactivate() { }
        internal virtual void OnDataSourceChanged() { }
        internal virtual void RefreshData() { }
        internal virtual void RefreshCells() { }

        public virtual void BeginInit() { }
        public virtual void EndInit() { }

        protected override void Dispose(bool disposing)
        {
            if (disposing && mGrid != null)
            {
                if (mGrid.MainView == this) Deactivate();
                if (mGrid.ViewCollection.Contains(this)) mGrid.ViewCollection.Remove(this);
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>A view made of columns: sorting, unbound values, filtering and selection events.</summary>
    public abstract class ColumnView : BaseView
    {
        GridColumnCollection mColumns;
        GridColumnSortInfoCollection mSortInfo;
        ColumnViewOptionsBehavior mOptionsBehavior;
        ColumnViewOptionsView mOptionsView;
        ColumnViewOptionsSelection mOptionsSelection;

        protected ColumnView() { }

        public GridColumnCollection Columns => mColumns ?? (mColumns = CreateColumnCollection());
        protected virtual GridColumnCollection CreateColumnCollection() => new GridColumnCollection(this);

        /// <summary>The columns sorting the rows, grouped columns first.</summary>
        public GridColumnSortInfoCollection SortInfo => mSortInfo ?? (mSortInfo = new GridColumnSortInfoCollection(this));

        public ColumnViewOptionsBehavior OptionsBehavior => mOptionsBehavior ?? (mOptionsBehavior = CreateOptionsBehavior());
        protected virtual ColumnViewOptionsBehavior CreateOptionsBehavior() => new ColumnViewOptionsBehavior(this);
        public ColumnViewOptionsView OptionsView => mOptionsView ?? (mOptionsView = CreateOptionsView());
        protected virtual ColumnViewOptionsView CreateOptionsView() => new ColumnViewOptionsView();
        public ColumnViewOptionsSelection OptionsSelection => mOptionsSelection ?? (mOptionsSelection = CreateOptionsSelection());
        protected virtual ColumnViewOptionsSelection CreateOptionsSelection() => new ColumnViewOptionsSelection();

        /// <summary>Makes one visible column for each field of the data source.</summary>
        public virtual void PopulateColumns()
        {
            var props = DataProperties;
            if (props == null) return;
            BeginUpdate();
            Columns.Clear();
            foreach (PropertyDescriptor p in props)
            {
                var c = Columns.Add();
                c.FieldName = p.Name;
                c.Caption = string.IsNullOrEmpty(p.DisplayName) ? p.Name : p.DisplayName;
                c.Visible = true;
            }
            EndUpdate();
        }

        /// <summary>Stops sorting by every column that is not grouped.</summary>
        public void ClearSorting()
        {
            SortInfo.ClearNonGrouped();
            OnSortChanged();
        }

        /// <summary>Asked for (and given) the values of unbound columns.</summary>
        public event CustomColumnDataEventHandler CustomUnboundColumnData;
        /// <summary>Compares two values of a column whose SortMode is Custom.</summary>
        public event CustomColumnSortEventHandler CustomColumnSort;
        /// <summary>Decides whether a data source row is shown.</summary>
        public event RowFilterEventHandler CustomRowFilter;
        public event SelectionChangedEventHandler SelectionChanged;
        /// <summary>Raised before a cell editor opens; Cancel keeps it closed.</summary>
        public event CancelEventHandler ShowingEditor;

        internal bool HasCustomRowFilter => CustomRowFilter != null;
        internal void RaiseCustomUnboundColumnData(CustomColumnDataEventArgs e) => CustomUnboundColumnData?.Invoke(this, e);
        internal void RaiseCustomColumnSort(CustomColumnSortEventArgs e) => CustomColumnSort?.Invoke(this, e);
        internal void RaiseCustomRowFilter(RowFilterEventArgs e) => CustomRowFilter?.Invoke(this, e);
        internal void RaiseSelectionChanged() => SelectionChanged?.Invoke(this, new SelectionChangedEventArgs());
        internal bool RaiseShowingEditor()
        {
            var e = new CancelEventArgs();
            ShowingEditor?.Invoke(this, e);
            return !e.Cancel;
        }

        // Hooks the columns and sort list call; the grid view does the work.
        internal abstract PropertyDescriptorCollection DataProperties { get; }
        internal abstract int GroupCountInternal { get; }
        internal abstract void SetGroupIndex(GridColumn column, int index);
        internal abstract void OnSortChanged();
        internal abstract void OnColumnLayoutChanged();
        internal abstract void OnColumnLookChanged();
        internal abstract void OnDataLayoutChanged();
        internal abstract void OnColumnAdded(GridColumn column);
        internal abstract void OnColumnRemoved(GridColumn column);
        internal abstract void OnColumnsCleared();

        /// <summary>The next free position among the shown columns.</summary>
        internal int NextVisibleIndex(GridColumn except)
        {
            int n = 0;
            foreach (GridColumn c in Columns) if (c != except && c.Visible && c.RawVisibleIndex >= n) n = c.RawVisibleIndex + 1;
            return n;
        }

        /// <summary>Puts a column at a position among the shown columns and numbers the others after it.</summary>
        internal void PlaceVisibleIndex(GridColumn column, int index)
        {
            var shown = new List<GridColumn>();
            foreach (GridColumn c in Columns) if (c != column && c.Visible) shown.Add(c);
            shown.Sort((a, b) => a.RawVisibleIndex.CompareTo(b.RawVisibleIndex));
            shown.Insert(Math.Min(index, shown.Count), column);
            for (int i = 0; i < shown.Count; i++) shown[i].RawVisibleIndex = i;
        }
    }

    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }

    public class ColumnViewOptionsBehavior
    {
        public ColumnViewOptionsBehavior(ColumnView view) { View = view; }
        internal ColumnView View { get; }
        public virtual bool Editable { get; set; } = true;
        public virtual bool ReadOnly { get; set; }
    }

    public class ColumnViewOptionsView
    {
        public virtual bool ShowIndicator { get; set; } = true;
    }

    public class ColumnViewOptionsSelection
    {
        public virtual bool MultiSelect { get; set; }
    }

    /// <summary>What a view prints.</summary>
    public class ViewPrintOptionsBase { }

    /// <summary>The appearances of the parts of a view; enumerating gives each of them.</summary>
    public class BaseViewAppearanceCollection : IEnumerable<AppearanceObject>
    {
        readonly List<KeyValuePair<string, AppearanceObject>> mItems = new List<KeyValuePair<string, AppearanceObject>>();
        internal event EventHandler Changed;
        public BaseViewAppearanceCollection() { }

        /// <summary>Adds a named appearance and returns it.</summary>
        internal AppearanceObject Register(string name)
        {
            var a = new AppearanceObject();
            a.Changed += (s, e) => Changed?.Invoke(this, EventArgs.Empty);
            mItems.Add(new KeyValuePair<string, AppearanceObject>(name, a));
            return a;
        }
        internal AppearanceObject Get(string name)
        {
            foreach (var kv in mItems) if (kv.Key == name) return kv.Value;
            return null;
        }
        public IEnumerator<AppearanceObject> GetEnumerator() { foreach (var kv in mItems) yield return kv.Value; }
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>Value of an unbound cell: asked for (IsGetData) or given back after an edit (IsSetData).</summary>
    public class CustomColumnDataEventArgs : EventArgs
    {
        internal CustomColumnDataEventArgs(GridColumn column, int listSourceRowIndex, object value, bool isGetData)
        { Column = column; ListSourceRowIndex = listSourceRowIndex; Value = value; IsGetData = isGetData; }
        public GridColumn Column { get; }
        public int ListSourceRowIndex { get; }
        public bool IsGetData { get; }
        public object Value { get; set; }
    }
    public delegate void CustomColumnDataEventHandler(object sender, CustomColumnDataEventArgs e);

    /// <summary>Compares two values of a column; set Result (&lt;0, 0, &gt;0 for ascending order) and Handled.</summary>
    public class CustomColumnSortEventArgs : EventArgs
    {
        internal CustomColumnSortEventArgs(GridColumn column, object value1, object value2, int listSourceRowIndex1, int listSourceRowIndex2)
        { Column = column; Value1 = value1; Value2 = value2; ListSourceRowIndex1 = listSourceRowIndex1; ListSourceRowIndex2 = listSourceRowIndex2; }
        public GridColumn Column { get; }
        public object Value1 { get; }
        public object Value2 { get; }
        internal int ListSourceRowIndex1 { get; }
        internal int ListSourceRowIndex2 { get; }
        public int Result { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void CustomColumnSortEventHandler(object sender, CustomColumnSortEventArgs e);

    /// <summary>Decides whether a data source row is shown: set Visible and Handled.</summary>
    public class RowFilterEventArgs : EventArgs
    {
        internal RowFilterEventArgs(int listSourceRow, bool visible) { ListSourceRow = listSourceRow; Visible = visible; }
        public int ListSourceRow { get; }
        public bool Visible { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void RowFilterEventHandler(object sender, RowFilterEventArgs e);

    /// <summary>Lets a handler draw a row (a group row) itself: set Handled when done.</summary>
    public class RowObjectCustomDrawEventArgs : EventArgs
    {
        internal RowObjectCustomDrawEventArgs(GraphicsCache cache, ObjectPainter painter, ObjectInfoArgs info, AppearanceObject appearance, int rowHandle)
        { Cache = cache; Painter = painter; Info = info; Appearance = appearance; RowHandle = rowHandle; }
        public GraphicsCache Cache { get; }
        public ObjectPainter Painter { get; }
        public ObjectInfoArgs Info { get; }
        public AppearanceObject Appearance { get; }
        public int RowHandle { get; }
        public bool Handled { get; set; }
    }
    public delegate void RowObjectCustomDrawEventHandler(object sender, RowObjectCustomDrawEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Base
{
    /// <summary>Geometry of a view as last shown.</summary>
    public class BaseViewInfo
    {
        public BaseViewInfo() { }
        /// <summary>The area of the rows, in grid control coordinates.</summary>
        public Rectangle ClientBounds { get; internal set; }
    }
}
