// A replacement of the ActiveReports section-report engine: Run() itself. It raises the report's
// events in the order the program relies on (ReportStart, DataInitialize, FetchData for the
// first record, the report header, then for each record its group headers and detail, group
// footers where the group's DataField changes, FetchData at EOF, the report footer; each section
// raises Format when it is laid out, and BeforePrint once the page it sits on has been laid out,
// with its controls as its own Format left them), binds controls to the record by DataField,
// computes the totals (SubTotal, GrandTotal, running, page number and page count) from the data,
// runs subreports when their section is laid out, and lays the sections out plainly on pages.
// Written from the program's calls only. Sizes are in inches.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using GrapeCity.ActiveReports.Document.Section;
using GrapeCity.ActiveReports.SectionReportModel;

namespace GrapeCity.ActiveReports
{
    internal sealed class ReportEngine
    {
        private readonly SectionReport R;
        private readonly bool mblnPaged;
        private readonly Page mParentPage;
        private readonly int mintParentPageNumber;

        private ReportHeader mRH;
        private PageHeader mPH;
        private Detail mDetail;
        private PageFooter mPF;
        private ReportFooter mRF;
        private readonly List<GroupHeader> mGH = new List<GroupHeader>();
        private GroupFooter[] mGF = new GroupFooter[0];

        private DataRows mData;
        private int mintRows;
        private int mintCur = -1;
        private bool[][] mblnBreak;   // [level][row]: a new group of that level starts at the row
        private int[][] mintStart, mintEnd;

        // Layout state: the page and the position of the next section (absolute, inches).
        private Page mPage;
        private readonly List<Page> mPages = new List<Page>();
        private readonly List<PageItem> mFlow = new List<PageItem>();
        private float mY, mBodyBottom;
        private bool mblnBodyUsed, mblnPendingNewPage, mblnMorePages;
        // The report header prints on the first page before its page header (whose texts it may set).
        private bool mblnHeaderFirst;
        private int mintCol;
        private float mRowTop, mRowHeight;
        private readonly SortedDictionary<int, Laid> mRepeat = new SortedDictionary<int, Laid>();
        private readonly List<Cross> mCross = new List<Cross>();
        private readonly List<PageItem> mDeferred = new List<PageItem>();
        private readonly List<Pending> mPending = new List<Pending>();

        private sealed class Laid
        {
            internal readonly List<PageItem> Items = new List<PageItem>();
            internal readonly List<(ARControl Control, float Top)> Crosses = new List<(ARControl, float)>();
            internal readonly List<float> Breaks = new List<float>();
            internal float Height;
            internal float TopAbs;
            internal readonly Dictionary<ARControl, (List<PageItem> Items, float Height)> Ran = new Dictionary<ARControl, (List<PageItem>, float)>();
        }

        /// <summary>A section placed on a page and not yet printed: its controls' state after its
        /// Format and the places its items go.</summary>
        private sealed class Pending
        {
            internal Section S;
            internal Laid Laid;
            internal List<(object Target, object[] Values)> State;
            internal readonly List<(List<PageItem> To, PageItem Slot, float Dx, float Dy, float Seg, float Cut)> Slots = new List<(List<PageItem>, PageItem, float, float, float, float)>();
        }

        private sealed class Cross
        {
            internal ARControl Control;
            internal int Level;
            internal float X, X2, YStart;
            internal bool First = true;
        }

        internal ReportEngine(SectionReport report) : this(report, true, null) { }

        private ReportEngine(SectionReport report, bool blnPaged, Page parentPage, int parentPageNumber = 0)
        {
            R = report; mblnPaged = blnPaged; mParentPage = parentPage; mintParentPageNumber = parentPageNumber;
        }

        private Margins Mg => R.PageSettings.Margins;
        private float MarginLeft => mblnPaged ? Mg.Left : 0f;

        /// <summary>Runs the report onto pages of its Document.</summary>
        internal void RunPaged()
        {
            Run();
            int total = mPages.Count;
            foreach (var it in mDeferred) it.Text = it.PageCountText(total);
            foreach (var p in mPages) R.Document.Pages.Add(p);
        }

        private void Run()
        {
            // A subreport is laid out within its parent's page.
            R.PageNumber = mintParentPageNumber;
            R.CurrentPage = mParentPage;
            R.RaiseReportStart();
            Classify();
            mData = DataRows.From(R.DataSource, R.DataMember);
            if (mData != null) foreach (var name in mData.FieldNames()) R.Fields.Add(name);
            R.RaiseDataInitialize();
            // With no DataSource the detail prints once and FetchData is never raised in this
            // stub, whereas ActiveReports runs such an unbound report by raising FetchData for
            // each record until its handler sets EOF.
            mintRows = mData?.Count ?? 1;   // no data source: the detail prints once
            FindGroups();

            mblnHeaderFirst = mblnPaged && mRH != null;
            StartPage();
            if (mData != null)
            {
                if (mintRows > 0) Load(0);
                else R.RaiseFetchData(true);
            }
            PrintSection(mRH, mintRows > 0 ? 0 : -1, -1);
            if (mblnHeaderFirst) { mblnHeaderFirst = false; PrintPageHeader(); }
            int G = mGH.Count;
            for (int r = 0; r < mintRows; r++)
            {
                int k = 0;
                if (r > 0)
                {
                    Load(r);
                    k = -1;
                    for (int L = G - 1; L >= 0; L--) if (mblnBreak[L][r]) k = L;
                    if (k >= 0) for (int L = G - 1; L >= k; L--) PrintFooter(L, r - 1);
                }
                if (k >= 0) for (int L = k; L < G; L++) PrintHeader(L, r);
                PrintSection(mDetail, r, G - 1, true);
            }
            if (mData != null && mintRows > 0)
            {
                R.RaiseFetchData(true);
                for (int L = G - 1; L >= 0; L--) PrintFooter(L, mintRows - 1);
            }
            else if (mData == null)
                for (int L = G - 1; L >= 0; L--) PrintFooter(L, 0);
            PrintSection(mRF, mintRows - 1, -1);
            FinishPage(false);
        }

        /// <summary>Runs a subreport as one continuous band; its items and height.</summary>
        private static (List<PageItem> Items, float Height) RunSub(SectionReport sub, SectionReport parent)
        {
            var eng = new ReportEngine(sub, false, parent.CurrentPage, parent.PageNumber);
            eng.Run();
            sub.State = SectionReport.ReportState.Completed;
            return (eng.mFlow, eng.mY);
        }

        private void Classify()
        {
            var footers = new List<GroupFooter>();
            foreach (var s in R.Sections.Items)
            {
                switch (s)
                {
                    case ReportHeader rh: mRH = rh; break;
                    case PageHeader ph: mPH = ph; break;
                    case GroupHeader gh: mGH.Add(gh); break;
                    case Detail d: mDetail = d; break;
                    case GroupFooter gf: footers.Add(gf); break;
                    case PageFooter pf: mPF = pf; break;
                    case ReportFooter rf: mRF = rf; break;
                }
            }
            // Footers come innermost first: the first footer closes the last header.
            mGF = new GroupFooter[mGH.Count];
            for (int j = 0; j < footers.Count && j < mGH.Count; j++) mGF[mGH.Count - 1 - j] = footers[j];
        }

        private void FindGroups()
        {
            int G = mGH.Count;
            mblnBreak = new bool[G][]; mintStart = new int[G][]; mintEnd = new int[G][];
            for (int L = 0; L < G; L++)
            {
                mblnBreak[L] = new bool[mintRows]; mintStart[L] = new int[mintRows]; mintEnd[L] = new int[mintRows];
                string field = mGH[L].DataField;
                for (int r = 0; r < mintRows; r++)
                {
                    mblnBreak[L][r] = r == 0 || (L > 0 && mblnBreak[L - 1][r])
                        || (!string.IsNullOrEmpty(field) && !Equals(GroupKey(r, field), GroupKey(r - 1, field)));
                    mintStart[L][r] = mblnBreak[L][r] ? r : mintStart[L][r - 1];
                }
                for (int r = mintRows - 1; r >= 0; r--)
                    mintEnd[L][r] = r == mintRows - 1 || mblnBreak[L][r + 1] ? r : mintEnd[L][r + 1];
            }
        }

        private object GroupKey(int row, string field)
        {
            if (mData != null && mData.Has(field)) return mData.Get(row, field);
            return R.Fields.Contains(field) ? R.Fields[field].Value : null;
        }

        /// <summary>Makes the row current: its values go into Fields, then FetchData is raised.</summary>
        private void Load(int row)
        {
            mintCur = row;
            foreach (Field f in R.Fields)
                if (mData.Has(f.Name)) f.Value = mData.Get(row, f.Name);
            R.RaiseFetchData(false);
        }

        private object FieldValue(int row, string field)
        {
            if (row == mintCur && R.Fields.Contains(field)) return R.Fields[field].Value;
            if (mData != null && row >= 0 && mData.Has(field)) return mData.Get(row, field);
            return R.Fields.Contains(field) ? R.Fields[field].Value : null;
        }

        #region Binding and totals

        private void Bind(Section s, int row, int level)
        {
            foreach (var c in s.Controls.Items)
            {
                if (c is TextBox t && t.SummaryType != SummaryType.None)
                {
                    if (t.SummaryType == SummaryType.PageCount)
                        t.Value = t.SummaryRunning == SummaryRunning.None ? ProvisionalPageCount() : R.PageNumber;
                    else if (!string.IsNullOrEmpty(t.DataField))
                        t.Value = Summary(t, row, level);
                    continue;
                }
                if (c is ReportInfo ri)
                {
                    ri.Text = InfoText(ri.FormatString, ProvisionalPageCount());
                    continue;
                }
                if (!string.IsNullOrEmpty(c.DataField)) c.SetBoundValue(FieldValue(row, c.DataField));
            }
        }

        private int ProvisionalPageCount() => Math.Max(mPages.Count + (mblnMorePages ? 1 : 0), R.PageNumber);

        /// <summary>
        /// Only {PageNumber} and {PageCount} are replaced in this stub; other ReportInfo
        /// placeholders that ActiveReports fills in, such as {RunDateTime}, stay in the text as
        /// written.
        /// </summary>
        private string InfoText(string format, int pageCount)
            => (format ?? string.Empty).Replace("{PageNumber}", R.PageNumber.ToString()).Replace("{PageCount}", pageCount.ToString());

        /// <summary>The total of the box's DataField over the rows its summary covers.</summary>
        private object Summary(TextBox t, int row, int level)
        {
            if (mData == null || row < 0 || row >= mintRows) return null;
            int a = 0, b = mintRows - 1;
            if (t.SummaryType == SummaryType.SubTotal)
            {
                int L = string.IsNullOrEmpty(t.SummaryGroup) ? -1 : mGH.FindIndex(g => g.Name == t.SummaryGroup);
                if (L < 0) L = level;
                if (L >= 0) { a = mintStart[L][row]; b = mintEnd[L][row]; }
            }
            if (t.SummaryRunning == SummaryRunning.Group) b = row;
            else if (t.SummaryRunning == SummaryRunning.All) { a = 0; b = row; }
            var vals = new List<object>();
            var col = mData.Column(t.DataField);
            for (int i = a; i <= b; i++)
            {
                var v = col[i];
                if (v != null && !(v is DBNull)) vals.Add(v);
            }
            return Aggregate(vals, t.SummaryFunc);
        }

        private static bool IsNumber(object v) => v is decimal || v is double || v is float || v is int || v is long
                                                 || v is short || v is byte || v is uint || v is ulong || v is ushort || v is sbyte;

        /// <summary>
        /// This stub handles only Max and Avg on their own: every other SummaryFunc, Count and Min
        /// among them, gives the sum of the numeric values, and Max over values that are not all
        /// numbers keeps the greatest of those sharing the first value's type. ActiveReports
        /// computes each function as named.
        /// </summary>
        private static object Aggregate(List<object> vals, SummaryFunc func)
        {
            if (func == SummaryFunc.Max && vals.Count > 0 && !vals.All(IsNumber))
            {
                object best = null;
                foreach (var v in vals)
                    if (best == null || (v is IComparable cv && v.GetType() == best.GetType() && cv.CompareTo(best) > 0)) best = v;
                return best;
            }
            var nums = vals.Where(IsNumber).ToList();
            bool blnDouble = nums.Any(v => v is double || v is float);
            if (nums.Count == 0) return blnDouble ? (object)0d : 0m;
            if (blnDouble)
            {
                var d = nums.Select(Convert.ToDouble).ToList();
                return func == SummaryFunc.Max ? d.Max() : func == SummaryFunc.Avg ? d.Average() : d.Sum();
            }
            var m = nums.Select(Convert.ToDecimal).ToList();
            return func == SummaryFunc.Max ? m.Max() : func == SummaryFunc.Avg ? m.Average() : m.Sum();
        }

        #endregion

        #region Sections

        private void PrintHeader(int L, int row)
        {
            var gh = mGH[L];
            // Any GroupKeepTogether other than None only asks for room for the header plus one
            // detail's height before breaking the page in this stub, whereas ActiveReports' All
            // keeps the whole group, footer included, on one page where it fits.
            var laid = PrintSection(gh, row, L, false, gh.GroupKeepTogether != GroupKeepTogether.None ? (mDetail?.Height ?? 0f) : 0f);
            if (laid == null) { mRepeat.Remove(L); return; }
            // This stub treats every RepeatStyle other than None alike: the header is placed again
            // at the top of each new page until its group's footer prints. ActiveReports also
            // tells its styles apart, such as repeating on each column, which does not happen
            // here.
            if (gh.RepeatStyle != RepeatStyle.None) mRepeat[L] = laid; else mRepeat.Remove(L);
            foreach (var (c, top) in laid.Crosses)
                mCross.Add(new Cross
                {
                    Control = c, Level = L, X = MarginLeft + c.Left,
                    X2 = MarginLeft + (c is CrossSectionBox bx ? bx.Right : c.Left), YStart = laid.TopAbs + top
                });
        }

        private void PrintFooter(int L, int row)
        {
            foreach (var k in mRepeat.Keys.Where(k => k >= L).ToList()) mRepeat.Remove(k);
            var laid = PrintSection(mGF[L], row, L);
            float yEnd = mY;
            foreach (var x in mCross.Where(x => x.Level >= L).ToList())
            {
                float bottom = x.Control is CrossSectionLine cl ? cl.Bottom : ((CrossSectionBox)x.Control).Bottom;
                CrossSegment(x, laid != null ? laid.TopAbs + bottom : yEnd, true);
                mCross.Remove(x);
            }
        }

        /// <summary>Binds, formats and places one section; Nothing when it does not print.</summary>
        private Laid PrintSection(Section s, int row, int level, bool blnDetail = false, float extraFit = 0f)
        {
            if (s == null) return null;
            Bind(s, row, level);
            s.RaiseFormat();
            if (!s.Visible) return null;

            bool blnColumns = blnDetail && mDetail.ColumnCount > 1;
            if (!blnColumns && mintCol > 0) { mY = mRowTop + mRowHeight; mintCol = 0; }
            if (mblnPaged)
            {
                if (mblnPendingNewPage) { mblnPendingNewPage = false; NextPage(); }
                // This stub reads only Before here and After below, so NewPage.BeforeAfter, which
                // in ActiveReports breaks the page on both sides of the section, starts no page.
                if (s.NewPage == NewPage.Before && mblnBodyUsed) NextPage();
                float est = Layout(s, false).Height + extraFit;
                // A section that does not fit is moved whole to the next page and is cut only at
                // its PageBreak controls (in Place). ActiveReports instead splits a section across
                // pages when its KeepTogether is False.
                if ((!blnColumns || mintCol == 0) && mY + est > mBodyBottom + 0.001f && mblnBodyUsed) NextPage();
                if (s is ReportFooter rf && rf.PrintAtBottom && mY < mBodyBottom - est) mY = mBodyBottom - est;
            }
            var laid = Layout(s, true);
            if (blnColumns)
            {
                int n = mDetail.ColumnCount;
                // This stub fills detail columns across, left to right and then the next row, and
                // reads no ColumnDirection, whereas ActiveReports can also fill them down first.
                float w = (R.PrintWidth - (n - 1) * mDetail.ColumnSpacing) / n;
                if (mintCol == 0) { mRowTop = mY; mRowHeight = 0f; }
                mY = mRowTop;
                Place(laid, mintCol * (w + mDetail.ColumnSpacing), s);
                mRowHeight = Math.Max(mRowHeight, laid.Height);
                mintCol = (mintCol + 1) % n;
                mY = mintCol != 0 ? mRowTop : mRowTop + mRowHeight;
            }
            else Place(laid, 0f, s);
            mblnBodyUsed = true;
            if (s.NewPage == NewPage.After) mblnPendingNewPage = true;
            return laid;
        }

        /// <summary>Lays a section's visible controls out (growing text, subreports); positions are
        /// relative to the section.</summary>
        private Laid Layout(Section s, bool blnFinal, Laid ran = null)
        {
            var laid = new Laid();
            var ctls = s.Controls.Items.Where(c => c.Visible).OrderBy(c => c.Top).ToList();
            var h = new Dictionary<ARControl, float>();
            var subs = new Dictionary<ARControl, List<PageItem>>();
            foreach (var c in ctls)
            {
                float ch = c.Height;
                bool blnShrinks = (c is TextBox tb && tb.CanShrink) || (c is ReportInfo rin && rin.CanShrink);
                if (blnShrinks && string.IsNullOrEmpty(c.ShownText)) ch = 0f;
                else if (c.GrowsWithText || c is RichTextBox || blnShrinks)
                {
                    float need = TextHeight(c);
                    if (need > 0f)
                    {
                        if (c.GrowsWithText || c is RichTextBox) ch = Math.Max(ch, need);
                        if (blnShrinks) ch = Math.Min(ch, need);
                    }
                }
                else if (blnFinal && c is SubReport sr && sr.Report != null)
                {
                    var (items, subHeight) = ran != null && ran.Ran.TryGetValue(c, out var r) ? r : RunSub(sr.Report, R);
                    laid.Ran[c] = (items, subHeight);
                    subs[c] = items;
                    ch = sr.CanShrink ? subHeight : Math.Max(ch, subHeight);
                }
                h[c] = ch;
            }
            // A control that grows pushes down the controls that start below it.
            var off = new Dictionary<ARControl, float>();
            foreach (var c in ctls)
            {
                float o = 0f;
                foreach (var d in ctls)
                {
                    if (d == c || !off.ContainsKey(d)) continue;
                    if (d.Top + d.Height <= c.Top + 0.0001f) o = Math.Max(o, off[d] + h[d] - d.Height);
                }
                off[c] = o;
            }
            float bottom = 0f;
            foreach (var c in ctls)
            {
                float top = c.Top + off[c];
                if (c is PageBreak) { laid.Breaks.Add(top); continue; }
                if (c is CrossSectionLine || c is CrossSectionBox) { laid.Crosses.Add((c, top)); continue; }
                bottom = Math.Max(bottom, top + h[c]);
                if (subs.TryGetValue(c, out var items))
                {
                    foreach (var it in items) laid.Items.Add(it.Moved(c.Left, top));
                    continue;
                }
                var item = ItemOf(c, s, top, h[c]);
                if (item != null) laid.Items.Add(item);
            }
            float height = s.Height;
            if (s.CanGrow) height = Math.Max(height, bottom);
            if (s.CanShrink) height = Math.Min(height, bottom);
            laid.Height = height;
            if (s.BackColor.A > 0)
                laid.Items.Insert(0, new PageItem { Kind = PageItem.Kinds.Box, Section = s.Name, W = R.PrintWidth, H = height, BackColor = s.BackColor, LineColor = Color.Transparent });
            laid.Breaks.Sort();
            return laid;
        }

        /// <summary>The height the control's text needs at its width (0 when it has none or does not wrap).</summary>
        private float TextHeight(ARControl c)
        {
            string text = c is RichTextBox rt ? RichText(rt) : c.ShownText;
            var font = c is RichTextBox rt2 ? rt2.Font : c.LookFont;
            if (string.IsNullOrEmpty(text) || ReportStyle.NoWrap(c.mStyle)) return 0f;
            float pad = (c.mPadding.Top + c.mPadding.Bottom) / 72f;
            return Page.Measure(text, font, c.Width - (c.mPadding.Left + c.mPadding.Right) / 72f).Height + pad;
        }

        private string RichText(RichTextBox rt)
        {
            string text = ReportStyle.RtfText(rt.RTF);
            if (rt.AutoReplaceFields)
                foreach (Field f in R.Fields)
                    text = text.Replace("[!" + f.Name + "]", ReportStyle.FormatValue(f.Value, null));
            return text;
        }

        private PageItem ItemOf(ARControl c, Section s, float top, float height)
        {
            var it = new PageItem { Section = s.Name, Name = c.Name, X = c.Left, Y = top, W = c.Width, H = height };
            switch (c)
            {
                case Line ln:
                    it.Kind = PageItem.Kinds.Line;
                    it.X = ln.X1; it.Y = ln.Y1 + (top - ln.Top); it.X2 = ln.X2; it.Y2 = ln.Y2 + (top - ln.Top);
                    it.LineWeight = ln.LineWeight; it.LineColor = ln.LineColor;
                    return it;
                case Shape sh:
                    it.Kind = PageItem.Kinds.Box;
                    it.BackColor = sh.BackColor; it.LineWeight = sh.LineWeight;
                    it.LineColor = sh.LineStyle == LineStyle.Transparent ? Color.Transparent : sh.LineColor;
                    return it;
                case Picture pic:
                    it.Kind = PageItem.Kinds.Image;
                    it.Image = pic.Image; it.SizeMode = pic.SizeMode; it.ImageAlign = pic.PictureAlignment;
                    it.BackColor = pic.BackColor; it.HyperLink = pic.HyperLink;
                    break;
                case RichTextBox rt:
                    it.Kind = PageItem.Kinds.Text;
                    it.Text = RichText(rt); it.Font = rt.Font;
                    break;
                case SubReport _:
                    it.Kind = PageItem.Kinds.Box; it.LineColor = Color.Transparent;
                    break;
                default:
                    if (c.ShownText == null) return null;
                    it.Kind = PageItem.Kinds.Text;
                    it.Text = c.ShownText;
                    it.Value = (c as TextBox)?.Value ?? (c as Label)?.Value;
                    it.Font = c.LookFont;
                    it.Align = c.LookAlignment;
                    it.VAlign = ReportStyle.VerticalOf(c.mStyle);
                    it.Wrap = !ReportStyle.NoWrap(c.mStyle);
                    it.ForeColor = c.mForeColor ?? ReportStyle.ColorOf(c.mStyle);
                    it.BackColor = c.mBackColor.A > 0 ? c.mBackColor : ReportStyle.BackColorOf(c.mStyle);
                    it.HyperLink = c.mHyperLink;
                    it.PadLeft = c.mPadding.Left / 72f; it.PadTop = c.mPadding.Top / 72f;
                    it.PadRight = c.mPadding.Right / 72f; it.PadBottom = c.mPadding.Bottom / 72f;
                    if (c is TextBox t && t.SummaryType == SummaryType.PageCount && t.SummaryRunning == SummaryRunning.None)
                    {
                        string fmt = t.OutputFormat;
                        it.PageCountText = n => ReportStyle.FormatValue(n, fmt);
                    }
                    else if (c is ReportInfo ri && (ri.FormatString ?? string.Empty).Contains("{PageCount}"))
                    {
                        string fmt = ri.FormatString, num = R.PageNumber.ToString();
                        it.PageCountText = n => fmt.Replace("{PageNumber}", num).Replace("{PageCount}", n.ToString());
                    }
                    break;
            }
            var b = c.Border;
            it.BTop = b.TopStyle; it.BBottom = b.BottomStyle; it.BLeft = b.LeftStyle; it.BRight = b.RightStyle;
            it.CTop = b.TopColor; it.CBottom = b.BottomColor; it.CLeft = b.LeftColor; it.CRight = b.RightColor;
            return it;
        }

        #endregion

        #region Pages

        /// <summary>Puts a laid-out section at the current position (splitting it at its page
        /// breaks) and moves the position below it. A section's items wait for its BeforePrint,
        /// raised when its page has been laid out (Flush); repeated items go in at once.</summary>
        private void Place(Laid laid, float xOff, Section s = null)
        {
            float seg = 0f;
            var cuts = mblnPaged ? laid.Breaks.Where(b => b > 0f && b < laid.Height).ToList() : new List<float>();
            cuts.Add(float.MaxValue);
            laid.TopAbs = mY;
            var p = new Pending { S = s, Laid = laid, State = s == null ? null : Snap(s) };
            foreach (var cut in cuts)
            {
                float dy = mY - seg;
                var slot = new PageItem();
                Add(slot);
                p.Slots.Add((mblnPaged ? mPage.Items : mFlow, slot, MarginLeft + xOff, dy, seg, cut));
                if (s == null) Fill(p);
                if (cut == float.MaxValue) { mY = dy + laid.Height; break; }
                mY = dy + cut;
                NextPage();
                seg = cut;
            }
            if (s != null) mPending.Add(p);
        }

        /// <summary>Puts the section's items in the places kept for them.</summary>
        private void Fill(Pending p)
        {
            foreach (var (to, slot, dx, dy, seg, cut) in p.Slots)
            {
                int i = to.IndexOf(slot);
                if (i < 0) continue;
                to.RemoveAt(i);
                foreach (var it in p.Laid.Items)
                {
                    float y = it.Kind == PageItem.Kinds.Line ? Math.Min(it.Y, it.Y2) : it.Y;
                    if (y < seg || (y >= cut && cut != float.MaxValue)) continue;
                    var m = it.Moved(dx, dy);
                    to.Insert(i++, m);
                    if (m.PageCountText != null && mblnPaged) mDeferred.Add(m);
                }
            }
        }

        /// <summary>The page has been laid out: each section on it gets back its controls' state
        /// from its own Format, raises BeforePrint and is printed into its places; then the
        /// sections keep the state they had. What a BeforePrint changes in the sections printed
        /// after it stays (an invoice's inner footer moves the outer footer's boxes).</summary>
        private void Flush()
        {
            var now = mPending.Select(p => p.S).Distinct().Select(Snap).ToList();
            var kept = new List<(object Target, int Field, object Value)>();
            for (int k = 0; k < mPending.Count; k++)
            {
                var p = mPending[k];
                Restore(p.State);
                Keep(kept);
                // Boxes that grow with their text are taller by BeforePrint (the code reads their Height there).
                foreach (var c in p.S.Controls.Items)
                    if (c.Visible && (c.GrowsWithText || c is RichTextBox)) c.Height = Math.Max(c.Height, TextHeight(c));
                var later = mPending.Skip(k + 1).Select(q => q.S).Where(x => x != p.S).Distinct().SelectMany(Snap).ToList();
                p.S.RaiseBeforePrint();
                foreach (var (o, v) in later)
                {
                    var fs = FieldsOf(o.GetType());
                    for (int i = 0; i < fs.Length; i++)
                        if (!Equals(fs[i].GetValue(o), v[i])) kept.Add((o, i, fs[i].GetValue(o)));
                }
                var laid = Layout(p.S, true, p.Laid);
                p.Laid.Items.Clear();
                p.Laid.Items.AddRange(laid.Items);
                Fill(p);
            }
            mPending.Clear();
            now.ForEach(Restore);
            Keep(kept);
        }

        private static void Keep(List<(object Target, int Field, object Value)> kept)
        {
            foreach (var (o, i, v) in kept) FieldsOf(o.GetType())[i].SetValue(o, v);
        }

        private static readonly System.Collections.Concurrent.ConcurrentDictionary<Type, System.Reflection.FieldInfo[]> sFields = new System.Collections.Concurrent.ConcurrentDictionary<Type, System.Reflection.FieldInfo[]>();

        private static System.Reflection.FieldInfo[] FieldsOf(Type t) => sFields.GetOrAdd(t, x => x == typeof(object) ? new System.Reflection.FieldInfo[0]
            : x.GetFields(System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.DeclaredOnly).Concat(FieldsOf(x.BaseType)).ToArray());

        /// <summary>The state of a section and its controls.</summary>
        private static List<(object Target, object[] Values)> Snap(Section s)
            => new object[] { s }.Concat(s.Controls.Items).Select(o => (o, FieldsOf(o.GetType()).Select(f => f.GetValue(o)).ToArray())).ToList();

        private static void Restore(List<(object Target, object[] Values)> state)
        {
            foreach (var (o, v) in state)
            {
                var fs = FieldsOf(o.GetType());
                for (int i = 0; i < fs.Length; i++) fs[i].SetValue(o, v[i]);
            }
        }

        private void Add(PageItem it)
        {
            if (it.PageCountText != null && mblnPaged) mDeferred.Add(it);
            if (mblnPaged) mPage.Items.Add(it); else mFlow.Add(it);
        }

        private void StartPage()
        {
            if (!mblnPaged) { mY = 0f; return; }
            var size = R.PageSettings.PageSize;
            mPage = new Page { Width = size.Width, Height = size.Height, Watermark = R.Watermark, WatermarkAlign = R.WatermarkAlignment };
            mPages.Add(mPage);
            R.PageNumber = mPages.Count;
            R.CurrentPage = mPage;
            mY = Mg.Top;
            mintCol = 0;
            mBodyBottom = size.Height - Mg.Bottom - (mPF != null && mPF.Visible ? mPF.Height : 0f);
            if (!mblnHeaderFirst) PrintPageHeader();
            foreach (var kv in mRepeat) Place(kv.Value, 0f);
            foreach (var x in mCross) { x.YStart = mY; x.First = false; }
            mblnBodyUsed = false;
        }

        private void PrintPageHeader()
        {
            if (mPH != null)
            {
                Bind(mPH, mintCur, -1);
                mPH.RaiseFormat();
                if (mPH.Visible) Place(Layout(mPH, true), 0f, mPH);
            }
        }

        private void FinishPage(bool blnMore)
        {
            Flush();
            if (!mblnPaged) return;
            foreach (var x in mCross) CrossSegment(x, mBodyBottom, false);
            mblnMorePages = blnMore;
            if (mPF != null)
            {
                Bind(mPF, mintCur, -1);
                mPF.RaiseFormat();
                if (mPF.Visible)
                {
                    mPF.RaiseBeforePrint();
                    var laid = Layout(mPF, true);
                    mY = R.PageSettings.PageSize.Height - Mg.Bottom - laid.Height;
                    Place(laid, 0f);
                }
            }
            mblnMorePages = false;
        }

        private void NextPage()
        {
            if (!mblnPaged) return;
            FinishPage(true);
            StartPage();
        }

        /// <summary>Draws a cross-section line or box from its start down to y on this page.</summary>
        private void CrossSegment(Cross x, float yEnd, bool blnLast)
        {
            float w = x.Control is CrossSectionLine l ? l.LineWeight : ((CrossSectionBox)x.Control).LineWeight;
            void Seg(float x1, float y1, float x2, float y2)
                => Add(new PageItem { Kind = PageItem.Kinds.Line, Name = x.Control.Name, X = x1, Y = y1, X2 = x2, Y2 = y2, LineWeight = w });
            Seg(x.X, x.YStart, x.X, yEnd);
            if (x.Control is CrossSectionBox)
            {
                Seg(x.X2, x.YStart, x.X2, yEnd);
                if (x.First) Seg(x.X, x.YStart, x.X2, x.YStart);
                if (blnLast) Seg(x.X, yEnd, x.X2, yEnd);
            }
        }

        #endregion
    }
}
