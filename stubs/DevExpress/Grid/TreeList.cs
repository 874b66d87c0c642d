// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.XtraTreeList - a tree of rows with columns. The nodes come from a
// self-referencing list (KeyFieldName / ParentFieldName); the shown nodes are rows of a DataGridView in
// virtual mode whose first column is indented with an expand box; cells may have editors (repository
// items) chosen per cell by CustomNodeCellEdit.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Menu;
using DevExpress.XtraTreeList.Nodes;
using DevExpress.XtraTreeList.Nodes.Operations;

namespace DevExpress.XtraTreeList
{
    /// <summary>
    /// Imitates the DevExpress TreeList on a WinForms DataGridView. Setting DataSource reads the
    /// list and its property descriptors. BuildNodes then links one node per record under the
    /// record whose key equals its parent value, keeping expansion, visibility and focus by record.
    /// RefreshShown flattens the visible nodes that are expanded or match the find text into
    /// mShown, whose count becomes the virtual grid's RowCount, so every value, text and paint
    /// request maps a row index back through mShown. A left click schedules ShowEditor with
    /// BeginInvoke, which places the cell's repository editor over the cell as a child control;
    /// scrolling, refreshing or moving to another node closes it. BeginUpdate and BeginInit
    /// counters hold back RefreshShown until the matching End call brings the count back to zero.
    /// </summary>
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum FilterMode { Default, Standard, Smart, Extended, ParentBranch, EntireBranch }

    public class TreeListOptionsBehavior
    {
        public DefaultBoolean AllowPixelScrolling { get; set; } = DefaultBoolean.Default;
        /// <summary>
        /// Stored only; nothing here reads it, so no filtering is offered, unlike DevExpress, where
        /// setting it turns filtering on.
        /// </summary>
        public bool EnableFiltering { get; set; }
        public bool AllowExpandOnDblClick { get; set; } = true;
        /// <summary>
        /// Stored only; no check boxes are drawn here, so nothing is checked recursively, unlike
        /// DevExpress.
        /// </summary>
        public bool AllowRecursiveNodeChecking { get; set; }
        /// <summary>The key and parent fields also get columns when the columns are made from the data source.</summary>
        public bool PopulateServiceColumns { get; set; }
        /// <summary>
        /// Ignored here: the editor's Leave handler closes it whenever focus leaves, even when this
        /// is false, whereas DevExpress keeps the editor open on lost focus when it is false.
        /// </summary>
        public bool CloseEditorOnLostFocus { get; set; } = true;
    }

    public class TreeListOptionsFilter
    {
        /// <summary>
        /// Stored only; RefreshShown never reads it, unlike DevExpress, where it chooses how
        /// filtered nodes and their branches are kept.
        /// </summary>
        public FilterMode FilterMode { get; set; }
    }

    public class TreeListOptionsFind
    {
        internal event EventHandler Changed;
        bool mAllow, mAlways;
        public bool AllowFindPanel { get => mAllow; set { mAllow = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool AlwaysVisible { get => mAlways; set { mAlways = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }

    public class TreeListOptionsView
    {
        internal event EventHandler Changed;
        bool mAutoWidth = true, mShowCheckBoxes, mShowHorzLines = true, mShowIndicator = true, mShowVertLines = true;
        DrawFocusRectStyle mFocus = DrawFocusRectStyle.CellFocus;
        /// <summary>Columns are stretched to fill the width.</summary>
        public bool AutoWidth { get => mAutoWidth; set { mAutoWidth = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public DrawFocusRectStyle FocusRectStyle { get => mFocus; set { mFocus = value; Changed?.Invoke(this, EventArgs.Empty); } }
        /// <summary>
        /// ApplyOptions and the painting code never read this, so no node check boxes appear,
        /// unlike DevExpress, which shows them when it is true.
        /// </summary>
        public bool ShowCheckBoxes { get => mShowCheckBoxes; set { mShowCheckBoxes = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool ShowHorzLines { get => mShowHorzLines; set { mShowHorzLines = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool ShowIndicator { get => mShowIndicator; set { mShowIndicator = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool ShowVertLines { get => mShowVertLines; set { mShowVertLines = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }

    /// <summary>Drawing arguments: the graphics to draw on.</summary>
    public class CustomDrawEventArgs : EventArgs
    {
        internal CustomDrawEventArgs(Graphics graphics) { Graphics = graphics; }
        public Graphics Graphics { get; }
        public bool Handled { get; set; }
    }

    /// <summary>A node cell about to be drawn (its background is drawn); set Handled when the handler drew the rest.</summary>
    public class CustomDrawNodeCellEventArgs : CustomDrawEventArgs
    {
        internal CustomDrawNodeCellEventArgs(Graphics graphics, TreeListNode node, TreeListColumn column, Rectangle bounds, AppearanceObject appearance)
            : base(graphics) { Node = node; Column = column; Bounds = bounds; Appearance = appearance; }
        public TreeListNode Node { get; }
        public TreeListColumn Column { get; }
        public Rectangle Bounds { get; }
        /// <summary>
        /// Internal here, so handlers cannot read or change the appearance of the cell, unlike
        /// DevExpress, where this property is public.
        /// </summary>
        internal AppearanceObject Appearance { get; }
    }
    public delegate void CustomDrawNodeCellEventHandler(object sender, CustomDrawNodeCellEventArgs e);

    /// <summary>The look of a node cell: change Appearance.</summary>
    public class GetCustomNodeCellStyleEventArgs : EventArgs
    {
        internal GetCustomNodeCellStyleEventArgs(TreeListNode node, TreeListColumn column, AppearanceObject appearance) { Node = node; Column = column; Appearance = appearance; }
        public TreeListNode Node { get; }
        public TreeListColumn Column { get; }
        public AppearanceObject Appearance { get; }
    }
    public delegate void GetCustomNodeCellStyleEventHandler(object sender, GetCustomNodeCellStyleEventArgs e);

    /// <summary>The editor of a node cell: set RepositoryItem (null for none).</summary>
    public class GetCustomNodeCellEditEventArgs : EventArgs
    {
        internal GetCustomNodeCellEditEventArgs(TreeListNode node, TreeListColumn column, RepositoryItem item) { Node = node; Column = column; RepositoryItem = item; }
        public TreeListNode Node { get; }
        public TreeListColumn Column { get; }
        public RepositoryItem RepositoryItem { get; set; }
    }
    public delegate void GetCustomNodeCellEditEventHandler(object sender, GetCustomNodeCellEditEventArgs e);

    /// <summary>A context menu about to open; handlers add items to Menu.</summary>
    public class PopupMenuShowingEventArgs : EventArgs
    {
        internal PopupMenuShowingEventArgs(DXPopupMenu menu, Point point) { Menu = menu; Point = point; }
        public DXPopupMenu Menu { get; set; }
        internal Point Point { get; }
        internal bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    /// <summary>Visits the nodes of a tree.</summary>
    public class TreeListNodesIterator
    {
        readonly TreeList mTree;
        internal TreeListNodesIterator(TreeList tree) { mTree = tree; }
        /// <summary>Runs an operation on every node, parents before children.</summary>
        public void DoOperation(TreeListOperation operation)
        {
            foreach (var n in mTree.AllNodes()) operation.Execute(n);
        }
    }

    /// <summary>A tree of rows with columns, built from a self-referencing list.</summary>
    public class TreeList : DevExpress.XtraEditors.Container.EditorContainer, ISupportInitialize
    {
        readonly GridHost mHost = new GridHost { Dock = DockStyle.Fill };
        readonly TreeListColumnCollection mColumns;
        readonly RepositoryItemCollection mRepository = new RepositoryItemCollection();
        readonly UserLookAndFeel mLookAndFeel = new UserLookAndFeel();
        readonly TreeListOptionsBehavior mOptionsBehavior = new TreeListOptionsBehavior();
        readonly TreeListOptionsFilter mOptionsFilter = new TreeListOptionsFilter();
        readonly TreeListOptionsFind mOptionsFind = new TreeListOptionsFind();
        readonly TreeListOptionsView mOptionsView = new TreeListOptionsView();
        readonly List<TreeListNode> mRoots = new List<TreeListNode>();
        readonly List<TreeListNode> mShown = new List<TreeListNode>();
        readonly TextBox mFindBox = new TextBox { Dock = DockStyle.Top, Visible = false };
        object mDataSource;
        IList mList;
        PropertyDescriptorCollection mProps;
        /// <summary>
        /// Both names start empty here, while DevExpress defaults them to "ID" and "ParentID". With
        /// an empty key name, Find returns no descriptor, so every record becomes a root until the
        /// names are set.
        /// </summary>
        string mKeyField = "", mParentField = "";
        int mRowHeight = -1, mUpdate, mInit;
        bool mColumnsDirty = true;
        TreeListNode mFocused;
        BaseEdit mEditor;
        TreeListNode mEditorNode;
        TreeListColumn mEditorColumn;
        const int LevelIndent = 16;

        public TreeList()
        {
            mColumns = new TreeListColumnCollection(this);
            Size = new Size(300, 200);
            Controls.Add(mHost);
            Controls.Add(mFindBox);
            mHost.BringToFront();
            mHost.AllowUserToResizeColumns = true;
            mHost.CellValueNeeded += Host_CellValueNeeded;
            mHost.CellFormatting += Host_CellFormatting;
            mHost.CellPainting += Host_CellPainting;
            mHost.CellMouseDown += Host_CellMouseDown;
            mHost.CellMouseDoubleClick += Host_CellMouseDoubleClick;
            mHost.CurrentCellChanged += Host_CurrentCellChanged;
            mHost.KeyDown += Host_KeyDown;
            mHost.MouseUp += Host_MouseUp;
            mHost.Scroll += (s, e) => CloseEditor();
            mHost.ColumnWidthChanged += Host_ColumnWidthChanged;
            mHost.DoubleClick += (s, e) => OnDoubleClick(e);
            mHost.Click += (s, e) => OnClick(e);
            mHost.MouseMove += (s, e) => OnMouseMove(new MouseEventArgs(e.Button, e.Clicks, e.X + mHost.Left, e.Y + mHost.Top, e.Delta));
            mHost.DialogKey = k => { if (mEditor != null && (k == Keys.Escape || k == Keys.Enter)) { CloseEditor(); return true; } return false; };
            mFindBox.TextChanged += (s, e) => RefreshShown();
            mOptionsView.Changed += (s, e) => ApplyOptions();
            mOptionsFind.Changed += (s, e) => mFindBox.Visible = mOptionsFind.AllowFindPanel && mOptionsFind.AlwaysVisible;
            ApplyOptions();
        }

        #region Settings

        public string KeyFieldName { get => mKeyField; set { mKeyField = value ?? ""; if (mList != null) BuildNodes(); } }
        public string ParentFieldName { get => mParentField; set { mParentField = value ?? ""; if (mList != null) BuildNodes(); } }
        public TreeListColumnCollection Columns => mColumns;
        public RepositoryItemCollection RepositoryItems => mRepository;
        public UserLookAndFeel LookAndFeel => mLookAndFeel;
        public TreeListOptionsBehavior OptionsBehavior => mOptionsBehavior;
        public TreeListOptionsFilter OptionsFilter => mOptionsFilter;
        public TreeListOptionsFind OptionsFind => mOptionsFind;
        public TreeListOptionsView OptionsView => mOptionsView;
        /// <summary>Height of the node rows; -1 for the default.</summary>
        public int RowHeight { get => mRowHeight; set { mRowHeight = value; ApplyOptions(); RefreshShown(); } }

        /// <summary>The list of records: one node each, under the record whose key is its parent value.</summary>
        [DefaultValue(null), AttributeProvider(typeof(IListSource))]
        public object DataSource
        {
            get => mDataSource;
            set
            {
                CloseEditor();
                mDataSource = value;
                mList = value == null ? null : ListBindingHelper.GetList(value, null) as IList;
                mProps = mList == null ? null : ListBindingHelper.GetListItemProperties(mList);
                foreach (TreeListColumn c in mColumns) c.Descriptor = null;
                if (mColumns.Count == 0 && mProps != null) PopulateColumns();
                BuildNodes();
            }
        }

        void PopulateColumns()
        {
            foreach (PropertyDescriptor p in mProps)
            {
                if (!mOptionsBehavior.PopulateServiceColumns && (p.Name == mKeyField || p.Name == mParentField)) continue;
                if (p.PropertyType != typeof(string) && typeof(IList).IsAssignableFrom(p.PropertyType)) continue;
                var c = mColumns.Add();
                c.FieldName = p.Name;
                c.Name = "col" + p.Name;
                c.Caption = p.DisplayName;
                c.Visible = true;
            }
        }

        void ApplyOptions()
        {
            mHost.RowHeadersVisible = mOptionsView.ShowIndicator;
            mHost.CellBorderStyle = mOptionsView.ShowHorzLines && mOptionsView.ShowVertLines ? DataGridViewCellBorderStyle.Single
                : mOptionsView.ShowHorzLines ? DataGridViewCellBorderStyle.SingleHorizontal : mOptionsView.ShowVertLines ? DataGridViewCellBorderStyle.SingleVertical : DataGridViewCellBorderStyle.None;
            mHost.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            mHost.MultiSelect = false;
            mHost.ReadOnly = true;
            mColumnsDirty = true;
            if (mUpdate == 0) RefreshShown();
        }

        #endregion

        #region Nodes

        /// <summary>Makes the nodes from the records, keeping which were expanded, hidden and focused.</summary>
        void BuildNodes()
        {
            var oldByRecord = new Dictionary<object, TreeListNode>();
            foreach (var n in AllNodes()) if (n.Record != null && !oldByRecord.ContainsKey(n.Record)) oldByRecord[n.Record] = n;
            object focusedRecord = mFocused?.Record;
            mRoots.Clear();
            mFocused = null;
            if (mList != null)
            {
                var keyPd = mProps?.Find(mKeyField, true);
                var parentPd = mProps?.Find(mParentField, true);
                var nodes = new List<TreeListNode>();
                var byKey = new Dictionary<object, TreeListNode>();
                for (int i = 0; i < mList.Count; i++)
                {
                    object rec = mList[i];
                    var node = new TreeListNode(this, rec, i);
                    if (oldByRecord.TryGetValue(rec, out var old)) { node.ExpandedCore = old.ExpandedCore; node.VisibleCore = old.VisibleCore; }
                    nodes.Add(node);
                    object key = keyPd?.GetValue(rec);
                    if (key != null && !(key is DBNull) && !byKey.ContainsKey(key)) byKey[key] = node;
                }
                foreach (var node in nodes)
                {
                    object pk = parentPd?.GetValue(node.Record);
                    if (pk != null && !(pk is DBNull) && byKey.TryGetValue(pk, out var parent) && parent != node && !IsAncestor(node, parent))
                    { node.ParentNode = parent; parent.ChildNodes.Add(node); }
                    else mRoots.Add(node);
                }
                foreach (var node in nodes) if (focusedRecord != null && node.Record == focusedRecord) mFocused = node;
            }
            RefreshShown();
        }

        static bool IsAncestor(TreeListNode candidate, TreeListNode node)
        {
            for (var p = node; p != null; p = p.ParentNode) if (p == candidate) return true;
            return false;
        }

        /// <summary>Every node, parents before children.</summary>
        internal List<TreeListNode> AllNodes()
        {
            var list = new List<TreeListNode>();
            void Walk(IEnumerable<TreeListNode> nodes) { foreach (var n in nodes) { list.Add(n); Walk(n.ChildNodes); } }
            Walk(mRoots);
            return list;
        }

        /// <summary>The record a node shows.</summary>
        public object GetDataRecordByNode(TreeListNode node) => node?.Record;

        public TreeListNodesIterator NodesIterator => new TreeListNodesIterator(this);

        /// <summary>The focused node (null when there is none).</summary>
        public TreeListNode FocusedNode
        {
            get => mFocused;
            set
            {
                if (value != null && value.TreeList != this) return;
                mFocused = value;
                if (value == null) return;
                int i = mShown.IndexOf(value);
                if (i < 0) { MakeNodeVisible(value); i = mShown.IndexOf(value); }
                if (i >= 0 && mHost.ColumnCount > 0 && i < mHost.RowCount && (mHost.CurrentCell == null || mHost.CurrentCell.RowIndex != i))
                {
                    int col = mHost.CurrentCell?.ColumnIndex ?? FirstVisibleHostColumn();
                    if (col >= 0) try { mHost.CurrentCell = mHost.Rows[i].Cells[col]; } catch (InvalidOperationException) { }
                }
            }
        }

        int FirstVisibleHostColumn()
        {
            foreach (DataGridViewColumn c in mHost.Columns) if (c.Visible) return c.Index;
            return -1;
        }

        /// <summary>Expands every node.</summary>
        public void ExpandAll()
        {
            foreach (var n in AllNodes()) n.ExpandedCore = true;
            RefreshShown();
        }

        /// <summary>Expands the parents of a node and scrolls to it.</summary>
        public void MakeNodeVisible(TreeListNode node)
        {
            if (node == null) return;
            bool changed = false;
            for (var p = node.ParentNode; p != null; p = p.ParentNode) if (!p.ExpandedCore) { p.ExpandedCore = true; changed = true; }
            if (changed) RefreshShown();
            int i = mShown.IndexOf(node);
            if (i >= 0 && i < mHost.RowCount && mHost.DisplayedRowCount(false) > 0)
            {
                int first = mHost.FirstDisplayedScrollingRowIndex;
                if (i < first || i >= first + mHost.DisplayedRowCount(false))
                    try { mHost.FirstDisplayedScrollingRowIndex = i; } catch (InvalidOperationException) { }
            }
        }

        public void BeginUpdate() => mUpdate++;
        public void EndUpdate() { if (mUpdate > 0 && --mUpdate == 0) RefreshShown(); }
        /// <summary>Draws the tree again (after the records' values changed).</summary>
        public void LayoutChanged() { if (mUpdate == 0) { mHost.Invalidate(); RefreshShown(); } }

        internal void OnNodeChanged() { if (mUpdate == 0) RefreshShown(); }
        internal void OnColumnsChanged() { mColumnsDirty = true; if (mUpdate == 0 && mInit == 0) RefreshShown(); }

        /// <summary>Lists the shown nodes (expanded, visible, matching the find text) and shows them.</summary>
        void RefreshShown()
        {
            if (mUpdate > 0 || mInit > 0) return;
            CloseEditor();
            mShown.Clear();
            string find = mFindBox.Visible ? mFindBox.Text : "";
            void Walk(IEnumerable<TreeListNode> nodes)
            {
                foreach (var n in nodes)
                {
                    if (!n.VisibleCore) continue;
                    if (find.Length == 0 || Matches(n, find) || HasMatch(n.ChildNodes, find)) mShown.Add(n);
                    else continue;
                    if (n.ExpandedCore || find.Length > 0) Walk(n.ChildNodes);
                }
            }
            Walk(mRoots);
            if (mColumnsDirty) RebuildHostColumns();
            mHost.RowCount = 0;
            if (mRowHeight > 0) mHost.RowTemplate.Height = mRowHeight;
            mHost.RowCount = mShown.Count;
            if (mFocused != null && !mShown.Contains(mFocused)) mFocused = null;
            if (mFocused == null && mShown.Count > 0) mFocused = mShown[0];
            if (mFocused != null) FocusedNode = mFocused;
            else if (mHost.CurrentCell != null && mHost.CurrentCell.RowIndex < mShown.Count) mFocused = mShown[mHost.CurrentCell.RowIndex];
            mHost.Invalidate();
        }

        bool Matches(TreeListNode n, string text)
        {
            foreach (TreeListColumn c in mColumns)
                if (c.Visible && GetCellText(n, c).IndexOf(text, StringComparison.CurrentCultureIgnoreCase) >= 0) return true;
            return false;
        }
        bool HasMatch(IEnumerable<TreeListNode> nodes, string text)
        {
            foreach (var n in nodes) if (n.VisibleCore && (Matches(n, text) || HasMatch(n.ChildNodes, text))) return true;
            return false;
        }

        void RebuildHostColumns()
        {
            mColumnsDirty = false;
            mHost.Columns.Clear();
            var cols = new List<DataGridViewColumn>();
            foreach (TreeListColumn c in mColumns)
            {
                // SortMode is fixed to NotSortable, so a header click never sorts the nodes,
                // unlike DevExpress, which sorts by header click by default.
                var dc = new DataGridViewTextBoxColumn
                {
                    Tag = c, HeaderText = c.Caption.Length > 0 ? c.Caption : c.FieldName, Width = c.Width, Visible = c.Visible,
                    SortMode = DataGridViewColumnSortMode.NotSortable, ReadOnly = true, MinimumWidth = 4,
                    Resizable = c.OptionsColumn.AllowSize ? DataGridViewTriState.True : DataGridViewTriState.False,
                };
                if (mOptionsView.AutoWidth) { dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill; dc.FillWeight = Math.Max(1, Math.Min(c.Width, 10000)); }
                cols.Add(dc);
            }
            mHost.Columns.AddRange(cols.ToArray());
        }

        internal object GetCellValue(TreeListNode node, TreeListColumn column)
        {
            if (node?.Record == null || column == null || column.FieldName.Length == 0) return null;
            if (column.Descriptor == null && mProps != null) column.Descriptor = mProps.Find(column.FieldName, true);
            return column.Descriptor?.GetValue(node.Record);
        }

        internal string GetCellText(TreeListNode node, TreeListColumn column)
        {
            object v = GetCellValue(node, column);
            if (v == null || v is DBNull) return "";
            if (column.Format.FormatType != FormatType.None && !string.IsNullOrEmpty(column.Format.FormatString))
                try { return column.Format.GetDisplayText(v); } catch (FormatException) { }
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }

        /// <summary>The editor of a cell: the column's, as changed by CustomNodeCellEdit.</summary>
        RepositoryItem GetCellEdit(TreeListNode node, TreeListColumn column)
        {
            var e = new GetCustomNodeCellEditEventArgs(node, column, column.ColumnEdit);
            CustomNodeCellEdit?.Invoke(this, e);
            return e.RepositoryItem;
        }

        bool IsTreeColumn(int columnIndex)
        {
            foreach (DataGridViewColumn c in mHost.Columns)
                if (c.Visible) return c.Index == columnIndex;
            return false;
        }

        #endregion

        #region Events

        public event GetCustomNodeCellEditEventHandler CustomNodeCellEdit;
        public event CustomDrawNodeCellEventHandler CustomDrawNodeCell;
        public event GetCustomNodeCellStyleEventHandler NodeCellStyle;
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        /// <summary>Raised before a cell editor opens; Cancel keeps it closed.</summary>
        public event CancelEventHandler ShowingEditor;

        #endregion

        #region Showing the nodes

        void Host_CellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mShown.Count) return;
            e.Value = GetCellValue(mShown[e.RowIndex], mHost.Columns[e.ColumnIndex].Tag as TreeListColumn);
        }

        AppearanceObject CellAppearance(TreeListNode node, TreeListColumn column)
        {
            var a = new AppearanceObject { Font = Font, ForeColor = SystemColors.ControlText, BackColor = SystemColors.Window };
            NodeCellStyle?.Invoke(this, new GetCustomNodeCellStyleEventArgs(node, column, a));
            return a;
        }

        void Host_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mShown.Count) return;
            var node = mShown[e.RowIndex];
            var col = mHost.Columns[e.ColumnIndex].Tag as TreeListColumn;
            if (col == null) return;
            e.Value = GetCellText(node, col);
            e.FormattingApplied = true;
            var v = GetCellValue(node, col);
            if (v is decimal || v is double || v is int || v is long || v is float) e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight;
            if (IsTreeColumn(e.ColumnIndex)) e.CellStyle.Padding = new Padding(node.Level * LevelIndent + LevelIndent, 0, 0, 0);
        }

        void Host_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mShown.Count || e.ColumnIndex < 0) return;
            var node = mShown[e.RowIndex];
            var col = mHost.Columns[e.ColumnIndex].Tag as TreeListColumn;
            if (col == null) return;
            var a = CellAppearance(node, col);
            bool focused = node == mFocused;
            var back = focused && mOptionsView.FocusRectStyle != DrawFocusRectStyle.None ? SystemColors.Highlight
                : a.BackColor.IsEmpty ? SystemColors.Window : a.BackColor;
            var fore = focused && mOptionsView.FocusRectStyle != DrawFocusRectStyle.None ? SystemColors.HighlightText
                : a.ForeColor.IsEmpty ? SystemColors.ControlText : a.ForeColor;
            if (focused && mOptionsView.FocusRectStyle == DrawFocusRectStyle.None && back == SystemColors.Window) back = Color.FromArgb(225, 235, 250);
            using (var b = new SolidBrush(back)) e.Graphics.FillRectangle(b, e.CellBounds);
            e.Paint(e.CellBounds, e.PaintParts & ~(DataGridViewPaintParts.Background | DataGridViewPaintParts.SelectionBackground | DataGridViewPaintParts.ContentForeground | DataGridViewPaintParts.Focus));
            var args = new CustomDrawNodeCellEventArgs(e.Graphics, node, col, e.CellBounds, a);
            CustomDrawNodeCell?.Invoke(this, args);
            if (!args.Handled)
            {
                var r = e.CellBounds;
                if (IsTreeColumn(e.ColumnIndex))
                {
                    int x = r.X + node.Level * LevelIndent;
                    if (node.HasShownChildren)
                    {
                        var box = new Rectangle(x + 3, r.Y + (r.Height - 9) / 2, 9, 9);
                        e.Graphics.FillRectangle(Brushes.White, box);
                        e.Graphics.DrawRectangle(SystemPens.ControlDark, box);
                        e.Graphics.DrawLine(SystemPens.ControlText, box.X + 2, box.Y + 4, box.Right - 2, box.Y + 4);
                        if (!node.ExpandedCore) e.Graphics.DrawLine(SystemPens.ControlText, box.X + 4, box.Y + 2, box.X + 4, box.Bottom - 2);
                    }
                    r = new Rectangle(x + LevelIndent, r.Y, Math.Max(0, r.Right - x - LevelIndent), r.Height);
                }
                var item = GetCellEdit(node, col);
                if (item is RepositoryItemButtonEdit be && be.TextEditStyle != TextEditStyles.Standard)
                    DrawButtons(e.Graphics, r, be);
                else
                {
                    var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix
                        | (e.CellStyle.Alignment == DataGridViewContentAlignment.MiddleRight ? TextFormatFlags.Right : TextFormatFlags.Left);
                    TextRenderer.DrawText(e.Graphics, GetCellText(node, col), a.Font ?? Font, Rectangle.Inflate(r, -2, 0), fore, flags);
                }
            }
            e.Handled = true;
        }

        static void DrawButtons(Graphics g, Rectangle r, RepositoryItemButtonEdit item)
        {
            int x = r.Right;
            foreach (var b in item.Buttons)
            {
                if (!b.Visible) continue;
                int w = b.Width > 0 ? b.Width : 18;
                x -= w;
                var br = new Rectangle(x, r.Y + 1, w - 1, r.Height - 3);
                ButtonRenderer.DrawButton(g, br, System.Windows.Forms.VisualStyles.PushButtonState.Normal);
                if (b.Kind == ButtonPredefines.Glyph && b.Image != null)
                    g.DrawImage(b.Image, br.X + (br.Width - b.Image.Width) / 2, br.Y + (br.Height - b.Image.Height) / 2);
                else
                {
                    string t = b.Kind == ButtonPredefines.Close ? "\u00D7" : b.Kind == ButtonPredefines.Right ? "\u25BA" : b.Kind == ButtonPredefines.Up ? "\u25B2"
                        : b.Kind == ButtonPredefines.Glyph ? "+" : b.Kind == ButtonPredefines.Ellipsis ? "..." : b.Caption ?? "";
                    TextRenderer.DrawText(g, t, SystemFonts.DefaultFont, br, SystemColors.ControlText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                }
            }
        }

        void Host_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= mShown.Count || e.ColumnIndex < 0) return;
            var node = mShown[e.RowIndex];
            var col = mHost.Columns[e.ColumnIndex].Tag as TreeListColumn;
            if (e.Button == MouseButtons.Right) { FocusedNode = node; return; }
            if (e.Button != MouseButtons.Left) return;
            if (IsTreeColumn(e.ColumnIndex) && node.HasShownChildren)
            {
                int x = node.Level * LevelIndent;
                if (e.X >= x && e.X < x + LevelIndent) { node.ExpandedCore = !node.ExpandedCore; mFocused = node; RefreshShown(); return; }
            }
            if (col == null) return;
            var click = new Point(e.X, e.Y);
            int row = e.RowIndex, column = e.ColumnIndex;
            BeginInvoke(new Action(() => ShowEditor(row, column, click)));
        }

        void ShowEditor(int rowIndex, int columnIndex, Point click)
        {
            if (rowIndex >= mShown.Count || columnIndex >= mHost.ColumnCount) return;
            var node = mShown[rowIndex];
            var col = mHost.Columns[columnIndex].Tag as TreeListColumn;
            if (col == null || !col.OptionsColumn.AllowEdit) return;
            FocusedNode = node;
            var item = GetCellEdit(node, col);
            if (item == null) return;
            var e = new CancelEventArgs();
            ShowingEditor?.Invoke(this, e);
            if (e.Cancel) return;
            CloseEditor();
            var editor = item.CreateEditor();
            if (editor == null) return;
            mEditor = editor; mEditorNode = node; mEditorColumn = col;
            DevExpress.XtraGrid.Views.Grid.GridView.SetEditorValueQuiet(editor, GetCellValue(node, col));
            var r = mHost.GetCellDisplayRectangle(columnIndex, rowIndex, false);
            r.Offset(mHost.Location);
            editor.Bounds = r;
            Controls.Add(editor);
            editor.BringToFront();
            editor.Leave += (s, a) => BeginInvoke(new Action(() => { if (mEditor == editor && !editor.ContainsFocus) CloseEditor(); }));
            editor.Focus();
            // Pass the press on to the part of the editor under the mouse (one of its buttons).
            var cr = mHost.GetCellDisplayRectangle(columnIndex, rowIndex, false);
            var screen = mHost.PointToScreen(new Point(cr.X + click.X, cr.Y + click.Y));
            Control target = editor;
            for (var p = target.PointToClient(screen); ;)
            {
                var child = target.GetChildAtPoint(p, GetChildAtPointSkip.Invisible);
                if (child == null) break;
                target = child; p = target.PointToClient(screen);
            }
            if (target is Button b && b.Enabled)
            {
                var local = b.PointToClient(screen);
                typeof(Control).GetMethod("OnMouseDown", BindingFlags.Instance | BindingFlags.NonPublic)
                    ?.Invoke(b, new object[] { new MouseEventArgs(MouseButtons.Left, 1, local.X, local.Y, 0) });
                if (mEditor == editor) b.PerformClick();
            }
        }

        void CloseEditor()
        {
            var ed = mEditor;
            if (ed == null) return;
            mEditor = null; mEditorNode = null; mEditorColumn = null;
            bool hadFocus = ed.ContainsFocus;
            Controls.Remove(ed);
            ed.Dispose();
            if (hadFocus && mHost.CanFocus) mHost.Focus();
        }

        void Host_CellMouseDoubleClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (!mOptionsBehavior.AllowExpandOnDblClick || e.RowIndex < 0 || e.RowIndex >= mShown.Count) return;
            var node = mShown[e.RowIndex];
            if (node.HasShownChildren) { node.ExpandedCore = !node.ExpandedCore; mFocused = node; RefreshShown(); }
        }

        void Host_CurrentCellChanged(object sender, EventArgs e)
        {
            var cell = mHost.CurrentCell;
            if (cell != null && cell.RowIndex < mShown.Count) mFocused = mShown[cell.RowIndex];
            if (mEditor != null && (cell == null || cell.RowIndex >= mShown.Count || mShown[cell.RowIndex] != mEditorNode)) CloseEditor();
            mHost.Invalidate();
        }

        void Host_KeyDown(object sender, KeyEventArgs e)
        {
            OnKeyDown(e);
            if (e.Handled || mFocused == null) return;
            if ((e.KeyCode == Keys.Right || e.KeyCode == Keys.Add) && mFocused.HasShownChildren && !mFocused.ExpandedCore) { mFocused.ExpandedCore = true; RefreshShown(); e.Handled = true; }
            else if ((e.KeyCode == Keys.Left || e.KeyCode == Keys.Subtract) && mFocused.ExpandedCore && mFocused.HasShownChildren) { mFocused.ExpandedCore = false; RefreshShown(); e.Handled = true; }
        }

        void Host_MouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Right) return;
            var ht = mHost.HitTest(e.X, e.Y);
            if (ht.RowIndex < 0 || ht.RowIndex >= mShown.Count) return;
            var node = mShown[ht.RowIndex];
            var args = new PopupMenuShowingEventArgs(new TreeListNodeMenu(node), new Point(e.X + mHost.Left, e.Y + mHost.Top));
            PopupMenuShowing?.Invoke(this, args);
            if (!args.Allow || args.Menu == null || args.Menu.Items.Count == 0) return;
            mHost.SuppressNextContextMenu = true;
            args.Menu.ShowPopup(mHost, e.Location);
        }

        void Host_ColumnWidthChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (e.Column.Tag is TreeListColumn c && e.Column.AutoSizeMode != DataGridViewAutoSizeColumnMode.Fill) c.SetWidthQuiet(e.Column.Width);
        }

        #endregion

        public void BeginInit() => mInit++;
        public void EndInit() { if (mInit > 0 && --mInit == 0) RefreshShown(); }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            if (mHost.CanFocus) mHost.Focus();
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            mHost.Font = Font;
        }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    /// <summary>A node of a tree: one record of the data source.</summary>
    public class TreeListNode
    {
        internal TreeListNode(TreeList tree, object record, int index) { TreeList = tree; Record = record; Id = index; }
        public TreeList TreeList { get; }
        internal object Record { get; }
        internal int Id { get; }
        /// <summary>
        /// ParentNode, ChildNodes, ExpandedCore and Level are internal here, while DevExpress
        /// exposes ParentNode, Nodes, Expanded and Level publicly. Outside code can only change a
        /// node's Visible state.
        /// </summary>
        internal TreeListNode ParentNode { get; set; }
        internal List<TreeListNode> ChildNodes { get; } = new List<TreeListNode>();
        internal bool ExpandedCore { get; set; }
        internal bool VisibleCore { get; set; } = true;
        internal int Level { get { int l = 0; for (var p = ParentNode; p != null; p = p.ParentNode) l++; return l; } }
        internal bool HasShownChildren { get { foreach (var c in ChildNodes) if (c.VisibleCore) return true; return false; } }

        /// <summary>Whether the node (and so its children) is shown.</summary>
        public bool Visible
        {
            get => VisibleCore;
            set { if (VisibleCore == value) return; VisibleCore = value; TreeList.OnNodeChanged(); }
        }
    }
}

namespace DevExpress.XtraTreeList.Nodes.Operations
{
    /// <summary>Work done on each node by TreeListNodesIterator.DoOperation.</summary>
    public abstract class TreeListOperation
    {
        protected TreeListOperation() { }
        public abstract void Execute(TreeListNode node);
    }
}

namespace DevExpress.XtraTreeList.Menu
{
    /// <summary>The context menu of a node.</summary>
    public class TreeListNodeMenu : DXPopupMenu
    {
        internal TreeListNodeMenu(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; }
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    /// <summary>What the user may do with a tree column.</summary>
    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        /// <summary>
        /// AllowMove and AllowFocus are never read here, and the grid columns cannot be dragged,
        /// unlike DevExpress, where users reorder columns by dragging headers.
        /// </summary>
        public bool AllowMove { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
    }

    /// <summary>A column of a tree: a field of the records, or unbound (an editor column).</summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public class TreeListColumn : Component
    {
        internal TreeList mTree;
        string mFieldName = "", mCaption = "", mName = "";
        bool mVisible;
        int mWidth = 75;
        RepositoryItem mColumnEdit;
        internal PropertyDescriptor Descriptor;
        public TreeListColumn() { }

        public string FieldName { get => mFieldName; set { mFieldName = value ?? ""; Descriptor = null; mTree?.OnColumnsChanged(); } }
        public string Name { get => mName; set => mName = value ?? ""; }
        public string Caption { get => mCaption; set { mCaption = value ?? ""; mTree?.OnColumnsChanged(); } }
        public bool Visible { get => mVisible; set { mVisible = value; mTree?.OnColumnsChanged(); } }
        public int Width { get => mWidth; set { mWidth = Math.Max(1, value); mTree?.OnColumnsChanged(); } }
        internal void SetWidthQuiet(int w) => mWidth = Math.Max(1, w);
        public FormatInfo Format { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        /// <summary>
        /// Internal here, while DevExpress exposes ColumnEdit publicly. Outside code can only
        /// choose a cell's editor through the CustomNodeCellEdit event.
        /// </summary>
        internal RepositoryItem ColumnEdit { get => mColumnEdit; set { mColumnEdit = value; mTree?.OnColumnsChanged(); } }
        public override string ToString() => mCaption.Length > 0 ? mCaption : mFieldName;
    }

    /// <summary>The columns of a tree.</summary>
    public class TreeListColumnCollection : CollectionBase, IEnumerable<TreeListColumn>
    {
        readonly TreeList mTree;
        internal TreeListColumnCollection(TreeList tree) { mTree = tree; }
        public TreeListColumn this[int index] => (TreeListColumn)List[index];
        /// <summary>The column of a field, or null.</summary>
        public TreeListColumn this[string fieldName]
        {
            get { foreach (TreeListColumn c in List) if (c.FieldName == fieldName) return c; return null; }
        }
        /// <summary>The column with a name, or null.</summary>
        public TreeListColumn ColumnByName(string columnName)
        {
            foreach (TreeListColumn c in List) if (c.Name == columnName) return c;
            return null;
        }
        /// <summary>Adds a new (unbound, hidden) column.</summary>
        public TreeListColumn Add()
        {
            var c = new TreeListColumn();
            List.Add(c);
            return c;
        }
        protected override void OnInsertComplete(int index, object value)
        {
            base.OnInsertComplete(index, value);
            ((TreeListColumn)value).mTree = mTree;
            mTree.OnColumnsChanged();
        }
        protected override void OnRemoveComplete(int index, object value)
        {
            base.OnRemoveComplete(index, value);
            ((TreeListColumn)value).mTree = null;
            mTree.OnColumnsChanged();
        }
        public new IEnumerator<TreeListColumn> GetEnumerator() { foreach (TreeListColumn c in List) yield return c; }
    }
}
