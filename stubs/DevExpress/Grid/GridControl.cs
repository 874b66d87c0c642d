// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.XtraGrid - the grid control, its views and registrators, format
// rules and conditions, summary items, the find panel.
// A GridControl hosts a DataGridView (virtual mode); its MainView decides what the rows and columns are.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Registrator;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.BandedGrid;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    /// <summary>A data grid: shows the rows of DataSource through its MainView.</summary>
    [ToolboxItem(true)]
    public class GridControl : DevExpress.XtraEditors.Container.EditorContainer, ISupportInitialize
    {
        internal readonly GridHost Host;
        readonly ViewRepositoryCollection mViews;
        readonly RepositoryItemCollection mRepository = new RepositoryItemCollection();
        readonly UserLookAndFeel mLookAndFeel = new UserLookAndFeel();
        readonly InfoCollection mAvailableViews = new InfoCollection();
        BaseView mMainView;
        object mDataSource;
        IBindingList mBoundList;
        int mInit;

        public GridControl()
        {
            Host = new GridHost { Dock = DockStyle.Fill };
            Controls.Add(Host);
            Size = new Size(400, 200);
            mViews = new ViewRepositoryCollection(this);
            RegisterAvailableViewsCore(mAvailableViews);
            var view = new GridView { IsDefaultView = true };
            mViews.Add(view);
            MainView = view;
        }

        /// <summary>Adds the kinds of view this grid can create; an override adds its own registrators.</summary>
        protected virtual void RegisterAvailableViewsCore(InfoCollection collection)
        {
            // This stub registers only the grid and banded grid kinds, so CreateView gives null
            // for any other view name; DevExpress also offers other kinds of view, such as
            // CardView, LayoutView and AdvBandedGridView.
            collection.Add(new GridInfoRegistrator());
            collection.Add(new BandedGridInfoRegistrator());
        }

        /// <summary>Creates a view of a registered kind, or null.</summary>
        internal BaseView CreateView(string viewName)
        {
            foreach (var r in mAvailableViews) if (r.ViewName == viewName) return r.CreateView(this);
            return null;
        }

        /// <summary>The views of this grid (the main view among them).</summary>
        public ViewRepositoryCollection ViewCollection => mViews;

        /// <summary>Editors shared by the columns of the views.</summary>
        public RepositoryItemCollection RepositoryItems => mRepository;

        public UserLookAndFeel LookAndFeel => mLookAndFeel;

        /// <summary>The view shown. Setting another view drops the grid's default view if nothing else uses it.</summary>
        public BaseView MainView
        {
            get => mMainView;
            set
            {
                if (mMainView == value) return;
                var old = mMainView;
                if (old != null) old.Deactivate();
                mMainView = value;
                if (value != null)
                {
                    if (!mViews.Contains(value)) mViews.Add(value);
                    if (value.GridControl != this) value.GridControl = this;
                    if (old != null && old.IsDefaultView && mViews.Contains(old)) { mViews.Remove(old); old.Dispose(); }
                    if (mInit == 0) value.Activate();
                }
            }
        }

        /// <summary>The rows shown: a DataTable, DataView, list or any IList/IListSource.</summary>
        [DefaultValue(null), AttributeProvider(typeof(IListSource))]
        public object DataSource
        {
            get => mDataSource;
            set
            {
                if (mBoundList != null) mBoundList.ListChanged -= BoundList_ListChanged;
                mDataSource = value;
                mBoundList = ResolveList() as IBindingList;
                if (mBoundList != null) mBoundList.ListChanged += BoundList_ListChanged;
                if (mInit == 0) mMainView?.OnDataSourceChanged();
            }
        }

        void BoundList_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.ItemChanged) { mMainView?.RefreshCells(); return; }
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted
                || e.ListChangedType == ListChangedType.PropertyDescriptorChanged)
            { mMainView?.OnDataSourceChanged(); return; }
            mMainView?.RefreshData();
        }

        /// <summary>The list behind DataSource (a DataTable gives its DefaultView).</summary>
        internal IList ResolveList()
        {
            if (mDataSource == null) return null;
            return ListBindingHelper.GetList(mDataSource, null) as IList;
        }

        /// <summary>Reads the rows of the data source again (for lists that do not tell of their changes).</summary>
        public void RefreshDataSource() => mMainView?.RefreshData();

        public void BeginInit() => mInit++;
        public void EndInit()
        {
            if (mInit > 0 && --mInit == 0 && mMainView != null)
            {
                mMainView.Activate();
                mMainView.OnDataSourceChanged();
            }
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            if (Host.CanFocus) Host.Focus();
        }

        protected override void OnCursorChanged(EventArgs e)
        {
            base.OnCursorChanged(e);
            Host.Cursor = Cursor;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (mBoundList != null) mBoundList.ListChanged -= BoundList_ListChanged;
                foreach (var v in new List<BaseView>(mViews)) v.Dispose();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>The DataGridView that shows a grid view's rows.</summary>
    [ToolboxItem(false)]
    internal class GridHost : DataGridView
    {
        public GridHost()
        {
            DoubleBuffered = true;
            VirtualMode = true;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            AllowUserToResizeRows = false;
            AutoGenerateColumns = false;
            EditMode = DataGridViewEditMode.EditProgrammatically;
            BackgroundColor = SystemColors.Window;
            BorderStyle = BorderStyle.None;
            EnableHeadersVisualStyles = false;
            RowHeadersWidth = 24;
            StandardTab = true;
        }
        /// <summary>Raised before the grid handles a key; true stops it.</summary>
        internal Func<Keys, bool> DialogKey;
        protected override bool ProcessDialogKey(Keys keyData)
        {
            if (DialogKey != null && DialogKey(keyData)) return true;
            return base.ProcessDialogKey(keyData);
        }
        protected override bool ProcessDataGridViewKey(KeyEventArgs e)
        {
            if (DialogKey != null && DialogKey(e.KeyData)) return true;
            return base.ProcessDataGridViewKey(e);
        }
        /// <summary>Set when the view showed its own context menu, so the parent's ContextMenuStrip stays closed.</summary>
        internal bool SuppressNextContextMenu;
        protected override void WndProc(ref Message m)
        {
            const int WM_CONTEXTMENU = 0x7B;
            if (m.Msg == WM_CONTEXTMENU && SuppressNextContextMenu) { SuppressNextContextMenu = false; return; }
            base.WndProc(ref m);
        }
    }

    /// <summary>The views of a grid.</summary>
    public class ViewRepositoryCollection : CollectionBase, IEnumerable<BaseView>
    {
        readonly GridControl mGrid;
        internal ViewRepositoryCollection(GridControl grid) { mGrid = grid; }
        internal BaseView this[int index] => (BaseView)List[index];
        internal void Add(BaseView view) { if (!List.Contains(view)) List.Add(view); if (view.GridControl != mGrid) view.GridControl = mGrid; }
        public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); }
        internal bool Contains(BaseView view) => List.Contains(view);
        internal void Remove(BaseView view) => List.Remove(view);
        public new IEnumerator<BaseView> GetEnumerator() { foreach (BaseView v in List) yield return v; }
    }

    /// <summary>
    /// This stub has no Expression member, unlike the DevExpress enum, so a condition here can only
    /// compare a cell value against Value1 and Value2.
    /// </summary>
    public enum FormatConditionEnum { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual }

    /// <summary>An appearance applied to the cells of a column whose value meets a condition.</summary>
    public class StyleFormatCondition
    {
        readonly AppearanceObject mAppearance = new AppearanceObject();
        public StyleFormatCondition() { }
        public AppearanceObject Appearance => mAppearance;
        public GridColumn Column { get; set; }
        public FormatConditionEnum Condition { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public bool Enabled { get; set; } = true;

        /// <summary>True when the value meets the condition.</summary>
        public bool CheckValue(GridColumn column, object value, int listSourceRow)
        {
            if (Column != null && column != Column) return false;
            int c1 = DataCompare.Compare(value, Value1);
            switch (Condition)
            {
                case FormatConditionEnum.Equal: return c1 == 0;
                case FormatConditionEnum.NotEqual: return c1 != 0;
                case FormatConditionEnum.Less: return c1 < 0;
                case FormatConditionEnum.Greater: return c1 > 0;
                case FormatConditionEnum.GreaterOrEqual: return c1 >= 0;
                case FormatConditionEnum.LessOrEqual: return c1 <= 0;
                case FormatConditionEnum.Between: return c1 >= 0 && DataCompare.Compare(value, Value2) <= 0;
                case FormatConditionEnum.NotBetween: return c1 < 0 || DataCompare.Compare(value, Value2) > 0;
                default: return false;
            }
        }
    }

    public class StyleFormatConditionCollection : CollectionBase, IEnumerable<StyleFormatCondition>
    {
        internal StyleFormatCondition this[int index] => (StyleFormatCondition)List[index];
        public int Add(StyleFormatCondition condition) => List.Add(condition);
        public new IEnumerator<StyleFormatCondition> GetEnumerator() { foreach (StyleFormatCondition c in List) yield return c; }
    }

    /// <summary>A rule that formats a cell, or its whole row, when the column's value meets the rule.</summary>
    public class GridFormatRule
    {
        public GridFormatRule() { }
        public GridColumn Column { get; set; }
        public bool ApplyToRow { get; set; }
        public FormatConditionRuleValue Rule { get; set; }

        /// <summary>True when the value meets the rule.</summary>
        internal bool IsFit(object value)
        {
            var r = Rule;
            if (r == null) return false;
            int c = DataCompare.Compare(value, r.Value1);
            // In this stub, a rule whose condition is Expression falls to the default case and
            // never fits, whereas DevExpress evaluates the rule's expression.
            switch (r.Condition.ToString())
            {
                case "Equal": return c == 0;
                case "NotEqual": return c != 0;
                case "Greater": return c > 0;
                case "GreaterOrEqual": return c >= 0;
                case "Less": return c < 0;
                case "LessOrEqual": return c <= 0;
                case "Between": return c >= 0 && DataCompare.Compare(value, r.Value2) <= 0;
                case "NotBetween": return c < 0 || DataCompare.Compare(value, r.Value2) > 0;
                default: return false;
            }
        }

        /// <summary>Puts the rule's look on an appearance: its own Appearance, then a predefined name such as "Bold Text".</summary>
        internal void ApplyTo(AppearanceObject target)
        {
            var r = Rule;
            if (r == null) return;
            // This stub reads only the predefined name: the rule's own Appearance is never
            // applied, unlike DevExpress, which formats with a rule value's Appearance. Any name
            // containing Red or Green sets the text color, even a fill name such as "Red Fill",
            // which in DevExpress colors the background.
            string name = r.PredefinedName ?? "";
            FontStyle style = FontStyle.Regular;
            if (name.IndexOf("Bold", StringComparison.OrdinalIgnoreCase) >= 0) style |= FontStyle.Bold;
            if (name.IndexOf("Italic", StringComparison.OrdinalIgnoreCase) >= 0) style |= FontStyle.Italic;
            if (name.IndexOf("Underline", StringComparison.OrdinalIgnoreCase) >= 0) style |= FontStyle.Underline;
            if (name.IndexOf("Strikeout", StringComparison.OrdinalIgnoreCase) >= 0) style |= FontStyle.Strikeout;
            if (style != FontStyle.Regular) target.Font = new Font(target.Font, target.Font.Style | style);
            if (name.IndexOf("Red", StringComparison.OrdinalIgnoreCase) >= 0) target.ForeColor = Color.Red;
            else if (name.IndexOf("Green", StringComparison.OrdinalIgnoreCase) >= 0) target.ForeColor = Color.Green;
        }

        /// <summary>Copies the values an appearance uses onto another.</summary>
        internal static void Merge(AppearanceObject target, AppearanceObject source)
        {
            if (source.Options.UseFont) target.Font = source.Font;
            if (source.Options.UseForeColor) target.ForeColor = source.ForeColor;
            if (source.Options.UseBackColor) target.BackColor = source.BackColor;
            if (source.Options.UseBorderColor) target.BorderColor = source.BorderColor;
            if (source.Options.UseTextOptions)
            {
                target.Options.UseTextOptions = true;
                target.TextOptions.HAlignment = source.TextOptions.HAlignment;
                target.TextOptions.VAlignment = source.TextOptions.VAlignment;
                target.TextOptions.WordWrap = source.TextOptions.WordWrap;
                target.TextOptions.Trimming = source.TextOptions.Trimming;
            }
        }
    }

    public class GridFormatRuleCollection : CollectionBase, IEnumerable<GridFormatRule>
    {
        internal GridFormatRule this[int index] => (GridFormatRule)List[index];
        public int Add(GridFormatRule rule) => List.Add(rule);
        public new IEnumerator<GridFormatRule> GetEnumerator() { foreach (GridFormatRule r in List) yield return r; }
    }

    /// <summary>A summary (sum, count...) of a field over a group or over all rows.</summary>
    public class GridSummaryItem
    {
        public GridSummaryItem() { }
        internal GridSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat)
        { SummaryType = summaryType; FieldName = fieldName ?? ""; DisplayFormat = displayFormat ?? ""; }
        public SummaryItemType SummaryType { get; set; } = SummaryItemType.None;
        public string FieldName { get; set; } = "";
        /// <summary>A composite format such as "{0:#,##0.00}"; empty shows the plain value.</summary>
        public string DisplayFormat { get; set; } = "";
        public IFormatProvider Format { get; set; }

        /// <summary>The text shown for a summary value.</summary>
        internal string GetDisplayText(object value, GridColumn column)
        {
            if (value == null || value is DBNull) return "";
            string fmt = DisplayFormat;
            if (string.IsNullOrEmpty(fmt))
                fmt = column != null && !string.IsNullOrEmpty(column.DisplayFormat.FormatString) && SummaryType != SummaryItemType.Count
                    ? "{0:" + column.DisplayFormat.FormatString + "}" : "{0}";
            try { return string.Format(Format ?? CultureInfo.CurrentCulture, fmt, value); }
            catch (FormatException) { return Convert.ToString(value); }
        }
    }

    /// <summary>A summary shown in a group row, or under a column in the group footer.</summary>
    public class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem() { }
        internal GridGroupSummaryItem(SummaryItemType summaryType, string fieldName, GridColumn showInGroupColumnFooter, string displayFormat)
            : base(summaryType, fieldName, displayFormat) { ShowInGroupColumnFooter = showInGroupColumnFooter; }
        /// <summary>The column under which the summary shows in group footers; null shows it in the group row.</summary>
        internal GridColumn ShowInGroupColumnFooter { get; set; }
    }

    public class GridGroupSummaryItemCollection : CollectionBase, IEnumerable<GridGroupSummaryItem>
    {
        readonly GridView mView;
        internal GridGroupSummaryItemCollection(GridView view) { mView = view; }
        internal GridGroupSummaryItem this[int index] => (GridGroupSummaryItem)List[index];
        public GridGroupSummaryItem Add(SummaryItemType summaryType, string fieldName, GridColumn showInGroupColumnFooter)
        {
            var item = new GridGroupSummaryItem(summaryType, fieldName, showInGroupColumnFooter, "");
            List.Add(item);
            return item;
        }
        protected override void OnInsertComplete(int index, object value) { base.OnInsertComplete(index, value); mView?.OnSummariesChanged(); }
        protected override void OnRemoveComplete(int index, object value) { base.OnRemoveComplete(index, value); mView?.OnSummariesChanged(); }
        public new IEnumerator<GridGroupSummaryItem> GetEnumerator() { foreach (GridGroupSummaryItem i in List) yield return i; }
    }

    /// <summary>A summary shown under a column in the view's footer.</summary>
    public class GridColumnSummaryItem : GridSummaryItem
    {
        public GridColumnSummaryItem() { }
    }

    public class GridColumnSummaryItemCollection : CollectionBase, IEnumerable<GridColumnSummaryItem>
    {
        internal GridColumnSummaryItem this[int index] => (GridColumnSummaryItem)List[index];
        internal void Add(GridColumnSummaryItem item) => List.Add(item);
        public new IEnumerator<GridColumnSummaryItem> GetEnumerator() { foreach (GridColumnSummaryItem i in List) yield return i; }
    }

    /// <summary>Orders cell values: nulls first, then values of one type by their own order, else by text.</summary>
    internal static class DataCompare
    {
        public static int Compare(object a, object b)
        {
            bool na = a == null || a is DBNull, nb = b == null || b is DBNull;
            if (na || nb) return na == nb ? 0 : na ? -1 : 1;
            if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
            if (IsNumber(a) && IsNumber(b))
            {
                try { return Convert.ToDecimal(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDecimal(b, CultureInfo.InvariantCulture)); }
                catch (OverflowException) { return Convert.ToDouble(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDouble(b, CultureInfo.InvariantCulture)); }
            }
            if (a is IComparable c2)
            {
                try { return c2.CompareTo(Convert.ChangeType(b, a.GetType(), CultureInfo.CurrentCulture)); }
                catch (Exception) { }
            }
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture);
        }
        static bool IsNumber(object o) => o is int || o is long || o is short || o is byte || o is decimal || o is double || o is float || o is uint || o is ulong || o is ushort || o is sbyte;
        public static bool ValuesEqual(object a, object b) => Compare(a, b) == 0;
    }
}

namespace DevExpress.XtraGrid.Registrator
{
    /// <summary>Names a kind of view and creates views of that kind for a grid.</summary>
    public abstract class BaseInfoRegistrator
    {
        public abstract string ViewName { get; }
        public abstract BaseView CreateView(GridControl grid);
    }

    public class GridInfoRegistrator : BaseInfoRegistrator
    {
        public override string ViewName => "GridView";
        public override BaseView CreateView(GridControl grid) => new GridView(grid);
    }

    public class BandedGridInfoRegistrator : GridInfoRegistrator
    {
        public override string ViewName => "BandedGridView";
        public override BaseView CreateView(GridControl grid) => new BandedGridView(grid);
    }

    /// <summary>The kinds of view a grid can create.</summary>
    public class InfoCollection : CollectionBase, IEnumerable<BaseInfoRegistrator>
    {
        internal BaseInfoRegistrator this[int index] => (BaseInfoRegistrator)List[index];
        public void Add(BaseInfoRegistrator registrator) => List.Add(registrator);
        public new IEnumerator<BaseInfoRegistrator> GetEnumerator() { foreach (BaseInfoRegistrator r in List) yield return r; }
    }
}

namespace DevExpress.XtraGrid.Localization
{
    /// <summary>Identifies the built-in menu items of a grid view (the Tag of each item).</summary>
    public enum GridStringId
    {
        MenuColumnSortAscending, MenuColumnSortDescending, MenuColumnClearSorting, MenuColumnGroup, MenuColumnUnGroup,
        MenuColumnBestFit, MenuColumnColumnCustomization, MenuColumnFindPanel,
        MenuFooterSum, MenuFooterMin, MenuFooterMax, MenuFooterCount, MenuFooterAverage, MenuFooterNone,
    }
}

namespace DevExpress.XtraGrid.Controls
{
    /// <summary>The find panel of a view: a box whose text filters the rows shown.</summary>
    [ToolboxItem(false)]
    public class FindControl : Panel
    {
        readonly AppearanceObject mAppearance = new AppearanceObject();
        internal readonly TextBox Box = new TextBox();
        readonly Button mClear = new Button { Text = "\u00D7", Width = 24, Dock = DockStyle.Right, FlatStyle = FlatStyle.Flat, TabStop = false };

        public FindControl()
        {
            Height = Box.PreferredHeight + 8;
            Padding = new Padding(4);
            Dock = DockStyle.Top;
            Box.Dock = DockStyle.Fill;
            Controls.Add(Box);
            Controls.Add(mClear);
            mClear.Click += (s, e) => Box.Text = "";
            mAppearance.Changed += (s, e) => ApplyAppearance();
        }

        public AppearanceObject Appearance => mAppearance;

        void ApplyAppearance()
        {
            if (mAppearance.Options.UseBackColor && !mAppearance.BackColor.IsEmpty) BackColor = mAppearance.BackColor;
            if (mAppearance.Options.UseFont) Box.Font = mAppearance.Font;
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (mAppearance.Options.UseBorderColor && !mAppearance.BorderColor.IsEmpty)
                using (var p = new Pen(mAppearance.BorderColor)) e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1);
        }
    }
}
