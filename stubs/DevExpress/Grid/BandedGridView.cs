// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.XtraGrid.Views.BandedGrid - a table view whose columns sit under
// bands (captioned headers over groups of columns), drawn in a panel above the column headers.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.BandedGrid.ViewInfo;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
using DevExpress.XtraGrid.Views.Printing;

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    /// <summary>A table view with bands over its columns.</summary>
    public class BandedGridView : GridView
    {
        GridBandCollection mBands;
        int mBandPanelRowHeight = -1;
        Panel mBandPanel;

        public BandedGridView() { }
        public BandedGridView(GridControl ownerGrid) : base(ownerGrid) { }

        protected override string ViewName => "BandedGridView";

        /// <summary>The bands, left to right.</summary>
        public GridBandCollection Bands => mBands ?? (mBands = CreateBands());
        protected virtual GridBandCollection CreateBands() => new GridBandCollection(this, null);

        public new BandedGridColumnCollection Columns => (BandedGridColumnCollection)base.Columns;
        protected override GridColumnCollection CreateColumnCollection() => new BandedGridColumnCollection(this);
        public new BandedGridOptionsView OptionsView => (BandedGridOptionsView)base.OptionsView;
        protected override ColumnViewOptionsView CreateOptionsView() => new BandedGridOptionsView();
        public new BandedGridOptionsCustomization OptionsCustomization => (BandedGridOptionsCustomization)base.OptionsCustomization;
        protected override GridOptionsCustomization CreateOptionsCustomization() => new BandedGridOptionsCustomization();
        public new BandedGridOptionsPrint OptionsPrint => (BandedGridOptionsPrint)base.OptionsPrint;
        protected override ViewPrintOptionsBase CreateOptionsPrint() => new BandedGridOptionsPrint();
        public new BandedViewAppearances Appearance => (BandedViewAppearances)base.Appearance;
        protected override BaseViewAppearanceCollection CreateAppearances() => new BandedViewAppearances(this);

        /// <summary>Height of the band panel; -1 sizes it to the captions.</summary>
        public int BandPanelRowHeight { get => mBandPanelRowHeight; set { mBandPanelRowHeight = value; LayoutBandPanel(); } }

        /// <summary>Lets a handler draw a band header itself.</summary>
        public event BandHeaderCustomDrawEventHandler CustomDrawBandHeader;

        /// <summary>Redraws the header of a band (all bands for null).</summary>
        public void InvalidateBandHeader(GridBand band) => mBandPanel?.Invalidate();

        internal new BandedGridHitInfo CalcHitInfo(Point pt)
        {
            var h = CalcHitInfoCore(pt, new BandedGridHitInfo());
            // This stub sets only Kind to Band and does not report which band is under the point.
            // DevExpress's BandedGridHitInfo also fills in the hit band.
            if (mBandPanel != null && mBandPanel.Visible && mBandPanel.Bounds.Contains(pt)) h.Kind = HitKind.Band;
            return h;
        }
        public new BandedGridHitInfo CalcHitInfo(int x, int y) => CalcHitInfo(new Point(x, y));

        internal override GridViewInfo CreateViewInfo() => new BandedGridViewInfo();
        internal override void FillViewInfo(GridViewInfo vi)
        {
            base.FillViewInfo(vi);
            var b = (BandedGridViewInfo)vi;
            // This stub always uses a single band row because bands here cannot hold child bands.
            // DevExpress counts the rows that nested bands take up.
            b.BandRowCount = 1;
            b.BandRowHeight = mBandPanel != null && mBandPanel.Visible ? mBandPanel.Height : AutoBandHeight();
        }

        /// <summary>The shown columns: those of each band in band order, then any column in no band.</summary>
        internal override List<GridColumn> DisplayColumns()
        {
            var list = new List<GridColumn>();
            bool showGrouped = OptionsView.ShowGroupedColumns;
            foreach (GridBand band in Bands)
                foreach (BandedGridColumn c in band.Columns)
                    if (c.Visible && (showGrouped || c.GroupIndex < 0) && base.Columns.Contains(c)) list.Add(c);
            var rest = new List<GridColumn>();
            foreach (GridColumn c in base.Columns)
                if (c.Visible && (showGrouped || c.GroupIndex < 0) && !list.Contains(c) && !(c is BandedGridColumn bc && bc.OwnerBand != null)) rest.Add(c);
            rest.Sort((a, b) => a.RawVisibleIndex.CompareTo(b.RawVisibleIndex));
            list.AddRange(rest);
            return list;
        }

        /// <summary>Takes the user's order of the shown columns into their bands.</summary>
        internal override void ApplyUserColumnOrder(List<GridColumn> order)
        {
            foreach (GridBand band in Bands)
            {
                var shown = new List<BandedGridColumn>();
                foreach (var c in order) if (c is BandedGridColumn bc && bc.OwnerBand == band) shown.Add(bc);
                band.Columns.Reorder(shown);
            }
            base.ApplyUserColumnOrder(order);
        }

        int AutoBandHeight()
        {
            var font = Appearance.BandPanel.Options.UseFont ? Appearance.BandPanel.Font : HostFont;
            int lines = 1;
            foreach (GridBand b in Bands) lines = Math.Max(lines, (b.Caption ?? "").Split('\n').Length);
            return lines * font.Height + 8;
        }

        internal override void AddHostPanels(GridControl grid)
        {
            mBandPanel = new BufferedPanel { Dock = DockStyle.Top };
            mBandPanel.Paint += BandPanel_Paint;
            mBandPanel.MouseMove += (s, e) => RaiseMouseMove(new MouseEventArgs(e.Button, e.Clicks, e.X + mBandPanel.Left, e.Y + mBandPanel.Top, e.Delta));
            grid.Controls.Add(mBandPanel);
            LayoutBandPanel();
        }

        internal override void RemoveHostPanels()
        {
            if (mBandPanel == null) return;
            mBandPanel.Parent?.Controls.Remove(mBandPanel);
            mBandPanel.Dispose();
            mBandPanel = null;
        }

        internal override void InvalidateHostPanels() { LayoutBandPanel(); mBandPanel?.Invalidate(); }

        void LayoutBandPanel()
        {
            if (mBandPanel == null) return;
            mBandPanel.Visible = Bands.Count > 0;
            int h = mBandPanelRowHeight > 0 ? mBandPanelRowHeight : AutoBandHeight();
            if (mBandPanel.Height != h) mBandPanel.Height = h;
        }

        /// <summary>The header areas of the bands, in grid control coordinates.</summary>
        internal List<KeyValuePair<GridBand, Rectangle>> GetBandBounds(int top, int height)
        {
            var result = new List<KeyValuePair<GridBand, Rectangle>>();
            var host = GridControl?.Host;
            if (host == null) return result;
            var cols = new List<DataGridViewColumn>();
            foreach (DataGridViewColumn dc in host.Columns) if (dc.Visible) cols.Add(dc);
            cols.Sort((a, b) => a.DisplayIndex.CompareTo(b.DisplayIndex));
            int x = host.Left + (host.RowHeadersVisible ? host.RowHeadersWidth : 0) - LeftCoord;
            var spans = new Dictionary<GridBand, Rectangle>();
            foreach (var dc in cols)
            {
                if (dc.Tag is BandedGridColumn bc && bc.OwnerBand != null)
                {
                    var r = new Rectangle(x, top, dc.Width, height);
                    spans[bc.OwnerBand] = spans.TryGetValue(bc.OwnerBand, out var s) ? Rectangle.Union(s, r) : r;
                }
                x += dc.Width;
            }
            foreach (GridBand band in Bands) if (spans.TryGetValue(band, out var r)) result.Add(new KeyValuePair<GridBand, Rectangle>(band, r));
            return result;
        }

        void BandPanel_Paint(object sender, PaintEventArgs e)
        {
            var g = e.Graphics;
            g.Clear(SystemColors.Control);
            var o = mBandPanel.Location;
            var state = g.Save();
            g.TranslateTransform(-o.X, -o.Y);
            using (var cache = new GraphicsCache(g))
            {
                foreach (var kv in GetBandBounds(o.Y, mBandPanel.Height))
                {
                    var a = new AppearanceObject();
                    a.Assign(Appearance.BandPanel);
                    var info = new GridBandInfoArgs(kv.Key, kv.Value, kv.Key.Caption) { Cache = cache };
                    var painter = new GridViewPainter(a);
                    var args = new BandHeaderCustomDrawEventArgs(cache, painter, info, a, kv.Key);
                    CustomDrawBandHeader?.Invoke(this, args);
                    if (!args.Handled) painter.DrawObject(info);
                }
            }
            g.Restore(state);
        }

        protected override BaseViewPrintInfo CreatePrintInfoInstance(PrintInfoArgs args) => new BandedGridViewPrintInfo(args);
    }

    /// <summary>A column of a banded view.</summary>
    public class BandedGridColumn : GridColumn
    {
        public BandedGridColumn() { }
        /// <summary>The band the column sits under.</summary>
        internal GridBand OwnerBand { get; set; }
    }

    /// <summary>The columns of a banded view.</summary>
    public class BandedGridColumnCollection : GridColumnCollection
    {
        public BandedGridColumnCollection(ColumnView view) : base(view) { }
        protected override GridColumn CreateColumn() => new BandedGridColumn();
    }

    /// <summary>What the user may do with a band.</summary>
    public class OptionsBand
    {
        public bool AllowHotTrack { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool AllowPress { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
    }

    /// <summary>A captioned header over a group of columns.</summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public class GridBand : Component
    {
        GridBandColumnCollection mColumns;
        OptionsBand mOptionsBand;
        string mCaption = "";

        public GridBand() { }

        public BandedGridView View { get; internal set; }
        public string Caption { get => mCaption; set { mCaption = value ?? ""; View?.InvalidateHostPanels(); } }
        /// <summary>The columns under this band, left to right.</summary>
        public GridBandColumnCollection Columns => mColumns ?? (mColumns = new GridBandColumnCollection(this));
        internal OptionsBand OptionsBand => mOptionsBand ?? (mOptionsBand = CreateOptionsBand());
        protected virtual OptionsBand CreateOptionsBand() => new OptionsBand();
    }

    /// <summary>The bands of a view (or of a parent band).</summary>
    public class GridBandCollection : CollectionBase, IEnumerable<GridBand>
    {
        readonly BandedGridView mView;
        public GridBandCollection(BandedGridView view, GridBand ownerBand) { mView = view; OwnerBand = ownerBand; }
        internal GridBand OwnerBand { get; }
        internal GridBand this[int index] => (GridBand)List[index];
        /// <summary>Makes a new band of the view's kind.</summary>
        public virtual GridBand CreateBand() => new GridBand();
        /// <summary>Adds a new band and returns it.</summary>
        public GridBand Add()
        {
            var b = CreateBand();
            Add(b);
            return b;
        }
        internal void Add(GridBand band) { if (!List.Contains(band)) List.Add(band); }
        protected override void OnInsertComplete(int index, object value)
        {
            base.OnInsertComplete(index, value);
            ((GridBand)value).View = mView;
            mView?.OnColumnLayoutChanged();
        }
        public new IEnumerator<GridBand> GetEnumerator() { foreach (GridBand b in List) yield return b; }
    }

    /// <summary>The columns under a band; adding one also adds it to the view.</summary>
    public class GridBandColumnCollection : IEnumerable<BandedGridColumn>
    {
        readonly GridBand mBand;
        readonly List<BandedGridColumn> mItems = new List<BandedGridColumn>();
        internal GridBandColumnCollection(GridBand band) { mBand = band; }
        public int Count => mItems.Count;
        public BandedGridColumn this[int index] => mItems[index];
        public void Add(BandedGridColumn column)
        {
            if (column == null) return;
            column.OwnerBand?.Columns.mItems.Remove(column);
            mItems.Add(column);
            column.OwnerBand = mBand;
            var view = mBand.View;
            if (view != null)
            {
                if (!((GridColumnCollection)view.Columns).Contains(column)) view.Columns.Add(column);
                else view.OnColumnLayoutChanged();
            }
        }
        /// <summary>Moves a column of this band to a position (0 = leftmost).</summary>
        public void MoveTo(int index, BandedGridColumn column)
        {
            if (!mItems.Remove(column)) return;
            mItems.Insert(Math.Max(0, Math.Min(index, mItems.Count)), column);
            mBand.View?.OnColumnLayoutChanged();
        }
        internal void Reorder(List<BandedGridColumn> shownOrder)
        {
            var slots = new List<int>();
            for (int i = 0; i < mItems.Count; i++) if (shownOrder.Contains(mItems[i])) slots.Add(i);
            for (int k = 0; k < slots.Count && k < shownOrder.Count; k++) mItems[slots[k]] = shownOrder[k];
        }
        public IEnumerator<BandedGridColumn> GetEnumerator() => new List<BandedGridColumn>(mItems).GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class BandedGridOptionsView : GridOptionsView { }

    public class BandedGridOptionsCustomization : GridOptionsCustomization
    {
        public virtual bool ShowBandsInCustomizationForm { get; set; } = true;
    }

    public class BandedGridOptionsPrint : GridOptionsPrint
    {
        /// <summary>The band headers are printed above the column headers.</summary>
        public virtual bool PrintBandHeader { get; set; } = true;
    }

    /// <summary>Appearances of a banded view: those of a table view and the band panel.</summary>
    public class BandedViewAppearances : GridViewAppearances
    {
        public BandedViewAppearances(BandedGridView view) : base(view) { BandPanel = Register("BandPanel"); }
        public AppearanceObject BandPanel { get; }
    }

    /// <summary>A band header about to be drawn; set Handled when the handler drew it.</summary>
    public class BandHeaderCustomDrawEventArgs : EventArgs
    {
        internal BandHeaderCustomDrawEventArgs(GraphicsCache cache, ObjectPainter painter, GridBandInfoArgs info, AppearanceObject appearance, GridBand band)
        { Cache = cache; Painter = painter; Info = info; Appearance = appearance; Band = band; }
        public GraphicsCache Cache { get; }
        public ObjectPainter Painter { get; }
        public GridBandInfoArgs Info { get; }
        public AppearanceObject Appearance { get; }
        public GridBand Band { get; }
        public bool Handled { get; set; }
    }
    public delegate void BandHeaderCustomDrawEventHandler(object sender, BandHeaderCustomDrawEventArgs e);
}

namespace DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
{
    public enum BandedGridHitTest { None, RowCell, Row, GroupRowCell, GroupRow, Column, Band, Footer, RowFooter }

    /// <summary>What is at a point of a banded view.</summary>
    public class BandedGridHitInfo : GridHitInfo
    {
        public BandedGridHitInfo() { }
        public BandedGridHitTest HitTest
        {
            get
            {
                switch (Kind)
                {
                    case HitKind.RowCell: return BandedGridHitTest.RowCell;
                    case HitKind.Row: return BandedGridHitTest.Row;
                    case HitKind.GroupRow: return Column != null ? BandedGridHitTest.GroupRowCell : BandedGridHitTest.GroupRow;
                    case HitKind.Column: return BandedGridHitTest.Column;
                    case HitKind.Band: return BandedGridHitTest.Band;
                    case HitKind.Footer: return BandedGridHitTest.Footer;
                    case HitKind.RowFooter: return BandedGridHitTest.RowFooter;
                    default: return BandedGridHitTest.None;
                }
            }
        }
    }

    /// <summary>Geometry of a banded view as last shown.</summary>
    public class BandedGridViewInfo : GridViewInfo
    {
        public BandedGridViewInfo() { }
        public int BandRowHeight { get; internal set; }
        public int BandRowCount { get; internal set; }
        public new int ColumnRowHeight => base.ColumnRowHeight;
        public new int ColumnPanelRowCount => base.ColumnPanelRowCount;
    }

    /// <summary>A band header: its area, caption and the area of the caption.</summary>
    public class GridBandInfoArgs : ObjectInfoArgs
    {
        internal GridBandInfoArgs(GridBand band, Rectangle bounds, string caption)
        {
            Band = band; Bounds = bounds; Caption = caption;
            CaptionRect = Rectangle.Inflate(bounds, -4, -2);
        }
        internal GridBand Band { get; }
        public string Caption { get; set; }
        public Rectangle CaptionRect { get; }
        /// <summary>The part of the header inside a rectangle.</summary>
        public Rectangle CalcRectangle(Rectangle bounds) => Rectangle.Intersect(Bounds, bounds);
    }
}
