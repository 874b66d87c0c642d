// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.XtraCharts - a chart control that draws its series (pie slices or
// bars) with titles and a legend. Each point's legend text and font can be set by CustomDrawSeriesPoint.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraCharts
{
    /// <summary>
    /// Only pie and bar views exist in this stub, unlike DevExpress, whose ViewType lists many more
    /// kinds of chart.
    /// </summary>
    public enum ViewType { Pie, Bar }
    public enum ChartTitleDockStyle { Top, Bottom, Left, Right }
    public enum LegendDirection { TopToBottom, BottomToTop, LeftToRight, RightToLeft }
    public enum LegendAlignmentHorizontal { LeftOutside, Left, Center, Right, RightOutside }
    public enum LegendAlignmentVertical { TopOutside, Top, Center, Bottom, BottomOutside }

    /// <summary>A border that can be hidden.</summary>
    public class RectangularBorder
    {
        internal event EventHandler Changed;
        DefaultBoolean mVisibility = DefaultBoolean.Default;
        public DefaultBoolean Visibility { get => mVisibility; set { mVisibility = value; Changed?.Invoke(this, EventArgs.Empty); } }
        internal bool IsVisible => mVisibility != DefaultBoolean.False;
    }

    /// <summary>Space kept between the control's edges and the chart.</summary>
    public class ChartPadding
    {
        internal event EventHandler Changed;
        int mLeft = 5, mTop = 5, mRight = 5, mBottom = 5;
        public int Left { get => mLeft; set { mLeft = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public int Top { get => mTop; set { mTop = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public int Right { get => mRight; set { mRight = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public int Bottom { get => mBottom; set { mBottom = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }

    /// <summary>The legend: one line per point, with the point's colour.</summary>
    public class Legend
    {
        public Color BackColor { get; set; } = Color.Transparent;
        public RectangularBorder Border { get; } = new RectangularBorder();
        /// <summary>Largest share of the chart width the legend may take, in percent.</summary>
        public double MaxHorizontalPercentage { get; set; } = 100;
        public LegendDirection Direction { get; set; } = LegendDirection.TopToBottom;
        public LegendAlignmentHorizontal AlignmentHorizontal { get; set; } = LegendAlignmentHorizontal.RightOutside;
        public LegendAlignmentVertical AlignmentVertical { get; set; } = LegendAlignmentVertical.Top;
    }

    /// <summary>A title drawn at an edge of the chart.</summary>
    public class ChartTitle
    {
        public ChartTitle() { }
        public string Text { get; set; } = "";
        public StringAlignment Alignment { get; set; } = StringAlignment.Center;
        /// <summary>
        /// This stub never reads Antialiasing, because OnPaint always draws with antialiasing on;
        /// DevExpress honours the setting for each title.
        /// </summary>
        public bool Antialiasing { get; set; } = true;
        public ChartTitleDockStyle Dock { get; set; } = ChartTitleDockStyle.Top;
        public Font Font { get; set; } = new Font("Tahoma", 18f);
        public Color TextColor { get; set; } = Color.Black;
    }

    public class ChartTitleCollection : CollectionBase, IEnumerable<ChartTitle>
    {
        readonly ChartControl mChart;
        internal ChartTitleCollection(ChartControl chart) { mChart = chart; }
        internal ChartTitle this[int index] => (ChartTitle)List[index];
        public int Add(ChartTitle title) { int i = List.Add(title); mChart.Invalidate(); return i; }
        public new IEnumerator<ChartTitle> GetEnumerator() { foreach (ChartTitle t in List) yield return t; }
    }

    /// <summary>A point of a series: its argument (label), value and a Tag for the caller.</summary>
    public class SeriesPoint
    {
        public SeriesPoint(object argument, params double[] values)
        {
            Argument = argument;
            Values = values ?? new double[0];
        }
        /// <summary>
        /// Argument and Values are internal in this stub, whereas DevExpress exposes a point's
        /// argument and values publicly.
        /// </summary>
        internal object Argument { get; }
        internal double[] Values { get; }
        public object Tag { get; set; }
    }

    public class SeriesPointCollection : CollectionBase, IEnumerable<SeriesPoint>
    {
        internal event EventHandler Changed;
        internal SeriesPoint this[int index] => (SeriesPoint)List[index];
        public int Add(SeriesPoint point) => List.Add(point);
        protected override void OnInsertComplete(int index, object value) { base.OnInsertComplete(index, value); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void OnClearComplete() { base.OnClearComplete(); Changed?.Invoke(this, EventArgs.Empty); }
        public new IEnumerator<SeriesPoint> GetEnumerator() { foreach (SeriesPoint p in List) yield return p; }
    }

    /// <summary>A series of points drawn as a pie or as bars.</summary>
    public class Series
    {
        public Series() { }
        public Series(string name, ViewType viewType) { Name = name; View = viewType; }
        internal string Name { get; set; } = "";
        /// <summary>
        /// View is a plain ViewType value in this stub, unlike DevExpress, where Series.View is a
        /// view object built for the chosen type.
        /// </summary>
        internal ViewType View { get; set; }
        public SeriesPointCollection Points { get; } = new SeriesPointCollection();
    }

    public class SeriesCollection : CollectionBase, IEnumerable<Series>
    {
        readonly ChartControl mChart;
        internal SeriesCollection(ChartControl chart) { mChart = chart; }
        internal Series this[int index] => (Series)List[index];
        public int Add(Series series) => List.Add(series);
        protected override void OnInsertComplete(int index, object value)
        {
            base.OnInsertComplete(index, value);
            ((Series)value).Points.Changed += (s, e) => mChart.Invalidate();
            mChart.Invalidate();
        }
        protected override void OnClearComplete() { base.OnClearComplete(); mChart.Invalidate(); }
        public new IEnumerator<Series> GetEnumerator() { foreach (Series s in List) yield return s; }
    }

    /// <summary>A point about to be drawn: its legend text and font can be changed.</summary>
    public class CustomDrawSeriesPointEventArgs : EventArgs
    {
        internal CustomDrawSeriesPointEventArgs(Series series, SeriesPoint point, string legendText, Font legendFont)
        { Series = series; SeriesPoint = point; LegendText = legendText; LegendFont = legendFont; }
        internal Series Series { get; }
        public SeriesPoint SeriesPoint { get; }
        public string LegendText { get; set; }
        public Font LegendFont { get; set; }
    }
    public delegate void CustomDrawSeriesPointEventHandler(object sender, CustomDrawSeriesPointEventArgs e);

    /// <summary>A chart: titles, a legend and its series, drawn by the control.</summary>
    public class ChartControl : Control, ISupportInitialize
    {
        readonly ChartTitleCollection mTitles;
        readonly SeriesCollection mSeries;
        readonly Legend mLegend = new Legend();
        readonly RectangularBorder mBorder = new RectangularBorder();
        readonly ChartPadding mPadding = new ChartPadding();

        public ChartControl()
        {
            mTitles = new ChartTitleCollection(this);
            mSeries = new SeriesCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.SupportsTransparentBackColor, true);
            mBorder.Changed += (s, e) => Invalidate();
            mPadding.Changed += (s, e) => Invalidate();
            Size = new Size(300, 200);
        }

        public ChartTitleCollection Titles => mTitles;
        public SeriesCollection Series => mSeries;
        public Legend Legend => mLegend;
        public RectangularBorder BorderOptions => mBorder;
        public new ChartPadding Padding => mPadding;
        /// <summary>Name of the colour palette ("Pastel Kit" gives soft colours).</summary>
        public string AppearanceName { get; set; } = "";

        /// <summary>The series set by the designer.</summary>
        [Browsable(false)]
        public Series[] SeriesSerializable
        {
            get { var a = new Series[mSeries.Count]; for (int i = 0; i < a.Length; i++) a[i] = mSeries[i]; return a; }
            set { mSeries.Clear(); if (value != null) foreach (var s in value) mSeries.Add(s); }
        }

        public event CustomDrawSeriesPointEventHandler CustomDrawSeriesPoint;

        public void BeginInit() { }
        public void EndInit() => Invalidate();

        /// <summary>
        /// In this stub only names containing "Pastel" change the colours, and any other
        /// AppearanceName gives the same default palette; DevExpress has its own palette for each
        /// appearance name.
        /// </summary>
        Color[] Palette() => AppearanceName.IndexOf("Pastel", StringComparison.OrdinalIgnoreCase) >= 0
            ? new[] { Color.FromArgb(152, 192, 223), Color.FromArgb(240, 180, 150), Color.FromArgb(170, 210, 160), Color.FromArgb(230, 200, 120), Color.FromArgb(190, 170, 220), Color.FromArgb(150, 210, 210), Color.FromArgb(230, 160, 190), Color.FromArgb(200, 200, 160) }
            : new[] { Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.CadetBlue, Color.Chocolate, Color.OliveDrab };

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            var area = new Rectangle(mPadding.Left, mPadding.Top, Math.Max(0, Width - mPadding.Left - mPadding.Right), Math.Max(0, Height - mPadding.Top - mPadding.Bottom));
            foreach (var t in mTitles)
            {
                if (string.IsNullOrEmpty(t.Text)) continue;
                var size = g.MeasureString(t.Text, t.Font, area.Width);
                int h = (int)Math.Ceiling(size.Height);
                RectangleF r;
                // Left and Right docks fall to the default case and are drawn at the top in this
                // stub, unlike DevExpress, which places those titles at the chart's sides.
                switch (t.Dock)
                {
                    case ChartTitleDockStyle.Bottom: r = new RectangleF(area.X, area.Bottom - h, area.Width, h); area.Height -= h; break;
                    default: r = new RectangleF(area.X, area.Y, area.Width, h); area.Y += h; area.Height -= h; break;
                }
                using (var b = new SolidBrush(t.TextColor)) using (var sf = new StringFormat { Alignment = t.Alignment })
                    g.DrawString(t.Text, t.Font, b, r, sf);
            }
            var colors = Palette();
            var entries = new List<Tuple<Color, string, Font>>();
            int ci = 0;
            var points = new List<Tuple<Series, SeriesPoint, Color>>();
            foreach (var s in mSeries)
                foreach (var p in s.Points)
                {
                    var c = colors[ci++ % colors.Length];
                    var args = new CustomDrawSeriesPointEventArgs(s, p, Convert.ToString(p.Argument, CultureInfo.CurrentCulture), Font);
                    CustomDrawSeriesPoint?.Invoke(this, args);
                    points.Add(Tuple.Create(s, p, c));
                    entries.Add(Tuple.Create(c, args.LegendText ?? "", args.LegendFont ?? Font));
                }
            area = DrawLegend(g, area, entries);
            if (area.Width < 4 || area.Height < 4 || points.Count == 0) { DrawBorder(g); return; }
            // In this stub the first point's series decides pie or bars for every series, and bars
            // get no axes or labels; in DevExpress each series is drawn in its own view, and bars
            // sit on a diagram with axes.
            bool pie = points[0].Item1.View == ViewType.Pie;
            if (pie)
            {
                double total = 0;
                foreach (var p in points) total += Math.Max(0, Value(p.Item2));
                int d = Math.Min(area.Width, area.Height) - 4;
                var pr = new Rectangle(area.X + (area.Width - d) / 2, area.Y + (area.Height - d) / 2, d, d);
                float start = -90f;
                foreach (var p in points)
                {
                    float sweep = total > 0 ? (float)(360.0 * Math.Max(0, Value(p.Item2)) / total) : 0f;
                    if (sweep <= 0) continue;
                    using (var b = new SolidBrush(p.Item3)) g.FillPie(b, pr, start, sweep);
                    g.DrawPie(Pens.White, pr, start, sweep);
                    start += sweep;
                }
            }
            else
            {
                double max = 0;
                foreach (var p in points) max = Math.Max(max, Math.Abs(Value(p.Item2)));
                int n = points.Count, w = Math.Max(2, area.Width / Math.Max(1, n * 2));
                for (int i = 0; i < n; i++)
                {
                    int h = max > 0 ? (int)(area.Height * Math.Abs(Value(points[i].Item2)) / max) : 0;
                    var br = new Rectangle(area.X + i * area.Width / n + w / 2, area.Bottom - h, w, h);
                    using (var b = new SolidBrush(points[i].Item3)) g.FillRectangle(b, br);
                }
            }
            DrawBorder(g);
        }

        static double Value(SeriesPoint p) => p.Values.Length > 0 ? p.Values[0] : 0;

        void DrawBorder(Graphics g)
        {
            if (mBorder.IsVisible) g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1);
        }

        /// <summary>Draws the legend at its place and returns what is left for the series.</summary>
        Rectangle DrawLegend(Graphics g, Rectangle area, List<Tuple<Color, string, Font>> entries)
        {
            if (entries.Count == 0) return area;
            // BottomToTop and RightToLeft place entries in the same order as TopToBottom and
            // LeftToRight in this stub, unlike DevExpress, which reverses the order for those
            // directions.
            bool horizontal = mLegend.Direction == LegendDirection.LeftToRight || mLegend.Direction == LegendDirection.RightToLeft;
            int maxWidth = (int)(area.Width * Math.Max(1, Math.Min(100, mLegend.MaxHorizontalPercentage)) / 100);
            var sizes = new List<Size>();
            foreach (var en in entries) { var s = TextRenderer.MeasureText(en.Item2, en.Item3); sizes.Add(new Size(s.Width + 18, Math.Max(s.Height, 12) + 2)); }
            // Lay the entries out in rows (horizontal) or one column.
            var places = new List<Rectangle>();
            int x = 0, y = 0, rowH = 0, width = 0;
            foreach (var s in sizes)
            {
                if (horizontal && x > 0 && x + s.Width > maxWidth) { x = 0; y += rowH; rowH = 0; }
                places.Add(new Rectangle(x, y, s.Width, s.Height));
                if (horizontal) { x += s.Width + 6; rowH = Math.Max(rowH, s.Height); width = Math.Max(width, x); }
                else { y += s.Height; width = Math.Max(width, s.Width); }
            }
            int height = horizontal ? y + rowH : y;
            width = Math.Min(width, Math.Max(20, maxWidth));
            int lx, ly;
            var ah = mLegend.AlignmentHorizontal; var av = mLegend.AlignmentVertical;
            lx = ah == LegendAlignmentHorizontal.Center ? area.X + (area.Width - width) / 2
                : ah == LegendAlignmentHorizontal.Right || ah == LegendAlignmentHorizontal.RightOutside ? area.Right - width : area.X;
            ly = av == LegendAlignmentVertical.Center ? area.Y + (area.Height - height) / 2
                : av == LegendAlignmentVertical.Bottom || av == LegendAlignmentVertical.BottomOutside ? area.Bottom - height : area.Y;
            var box = new Rectangle(lx, ly, width, height);
            if (mLegend.BackColor.A > 0) using (var b = new SolidBrush(mLegend.BackColor)) g.FillRectangle(b, box);
            if (mLegend.Border.IsVisible) g.DrawRectangle(SystemPens.ControlDark, box);
            for (int i = 0; i < entries.Count; i++)
            {
                var p = places[i]; p.Offset(lx, ly);
                using (var b = new SolidBrush(entries[i].Item1)) g.FillRectangle(b, p.X + 2, p.Y + (p.Height - 10) / 2, 10, 10);
                TextRenderer.DrawText(g, entries[i].Item2, entries[i].Item3, new Rectangle(p.X + 16, p.Y, p.Width - 16, p.Height), ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis);
            }
            // The series take the rest of the area.
            if (av == LegendAlignmentVertical.TopOutside) { area.Y += height + 4; area.Height -= height + 4; }
            else if (av == LegendAlignmentVertical.BottomOutside) area.Height -= height + 4;
            else if (ah == LegendAlignmentHorizontal.RightOutside) area.Width -= width + 4;
            else if (ah == LegendAlignmentHorizontal.LeftOutside) { area.X += width + 4; area.Width -= width + 4; }
            return area;
        }
    }
}
