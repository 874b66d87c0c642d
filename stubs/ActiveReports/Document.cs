// A replacement of the ActiveReports section-report engine: the laid-out document (pages of
// placed controls with their position and text), its printing through System.Drawing.Printing,
// and the drawing of a page on a Graphics (used by the printer and the viewer).
// Written from the program's calls only. Positions are in inches from the paper's top left.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using GrapeCity.ActiveReports.SectionReportModel;

namespace GrapeCity.ActiveReports.Document.Section
{
    public enum PageOrientation { Default, Portrait, Landscape }
    public enum TextAlignment { Left, Center, Right }

    /// <summary>What a laid-out control left on a page.</summary>
    internal sealed class PageItem
    {
        internal enum Kinds { Text, Line, Box, Image }
        internal Kinds Kind;
        internal string Section;
        internal string Name;
        internal float X, Y, W, H;          // box; for a line: (X, Y) to (X2, Y2)
        internal float X2, Y2;
        internal string Text;
        internal object Value;
        internal Font Font;
        internal Color ForeColor = Color.Black;
        internal Color BackColor = Color.Transparent;
        internal TextAlignment Align;
        internal StringAlignment VAlign = StringAlignment.Near;
        internal bool Wrap = true;
        internal bool Underline;
        internal float PadLeft, PadTop, PadRight, PadBottom;
        internal BorderLineStyle BTop, BBottom, BLeft, BRight;
        internal Color CTop = Color.Black, CBottom = Color.Black, CLeft = Color.Black, CRight = Color.Black;
        internal float LineWeight = 1f;
        internal Color LineColor = Color.Black;
        internal Image Image;
        internal SizeModes SizeMode;
        internal PictureAlignment ImageAlign;
        internal string HyperLink;
        /// <summary>Set for text that needs the page count, filled once the run ends.</summary>
        internal Func<int, string> PageCountText;

        internal PageItem Moved(float dx, float dy)
        {
            var c = (PageItem)MemberwiseClone();
            c.X += dx; c.Y += dy; c.X2 += dx; c.Y2 += dy;
            return c;
        }

        public override string ToString() => Kind + " " + Name + " @" + X.ToString("0.00") + "," + Y.ToString("0.00") + " '" + Text + "'";
    }

    /// <summary>One laid-out page.</summary>
    public class Page
    {
        internal readonly List<PageItem> Items = new List<PageItem>();
        internal float Width = 8.5f, Height = 11f;
        internal Image Watermark;
        internal PictureAlignment WatermarkAlign;

        // Text is measured in pixels of a 96-dpi bitmap and given back in inches.
        private static readonly Graphics sMeasure = Graphics.FromImage(new Bitmap(1, 1));

        private static float Dpi => sMeasure.DpiX > 0 ? sMeasure.DpiX : 96f;

        /// <summary>The size of the text in the font, in inches.</summary>
        public SizeF MeasureText(string text, Font font)
        {
            lock (sMeasure)
            {
                var sz = sMeasure.MeasureString(text ?? string.Empty, font);
                return new SizeF(sz.Width / Dpi, sz.Height / Dpi);
            }
        }

        /// <summary>The size of the text wrapped at the width (inches), in inches.</summary>
        internal static SizeF Measure(string text, Font font, float width)
        {
            lock (sMeasure)
            {
                var sz = sMeasure.MeasureString(text ?? string.Empty, font, (int)Math.Max(width * Dpi, 1f));
                return new SizeF(sz.Width / Dpi, sz.Height / Dpi);
            }
        }

        /// <summary>The page's texts, top to bottom then left to right, one a line.</summary>
        public override string ToString()
        {
            var lst = Items.FindAll(i => i.Kind == PageItem.Kinds.Text && !string.IsNullOrEmpty(i.Text));
            lst.Sort((a, b) => Math.Abs(a.Y - b.Y) > 0.05f ? a.Y.CompareTo(b.Y) : a.X.CompareTo(b.X));
            return string.Join(Environment.NewLine, lst.ConvertAll(i => i.Text));
        }
    }

    public class PagesCollection : IEnumerable<Page>
    {
        private readonly List<Page> mlst = new List<Page>();
        public int Count => mlst.Count;
        public Page this[int index] => mlst[index];
        public void Add(Page page) => mlst.Add(page);
        public void AddRange(PagesCollection pages) => mlst.AddRange(new List<Page>(pages.mlst));
        public void Insert(int index, Page page) => mlst.Insert(index, page);
        internal void Clear() => mlst.Clear();
        public IEnumerator<Page> GetEnumerator() => mlst.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => mlst.GetEnumerator();
    }

    /// <summary>The document's printer: a PrintDocument that prints the document's pages.</summary>
    public class Printer : PrintDocument
    {
        private readonly SectionDocument mdoc;
        private int mintNext;

        internal Printer(SectionDocument doc) { mdoc = doc; }

        /// <summary>The width of the printer's paper in inches (the document's first page when no
        /// printer can tell).</summary>
        public float PaperWidth
        {
            get
            {
                try
                {
                    var ps = DefaultPageSettings;
                    return (ps.Landscape ? ps.PaperSize.Height : ps.PaperSize.Width) / 100f;
                }
                catch (InvalidPrinterException)
                {
                    return mdoc.Pages.Count > 0 ? mdoc.Pages[0].Width : 8.5f;
                }
            }
        }

        protected override void OnBeginPrint(PrintEventArgs e)
        {
            mintNext = 0;
            if (mdoc.Pages.Count > 0)
            {
                Page page = mdoc.Pages[0];
                // The printer's paper of the page's size, where it has one (a Letter page on A4 lost its edge), laid
                // across for a landscape page: Mono draws it across, and CUPS's landscape option turned each sheet after the first.
                PaperSize objPaper = PrinterSettings.PaperSizes.Cast<PaperSize>().FirstOrDefault(p => Math.Abs(p.Width - Math.Min(page.Width, page.Height) * 100) < 2 && Math.Abs(p.Height - Math.Max(page.Width, page.Height) * 100) < 2);
                DefaultPageSettings.Landscape = page.Width > page.Height && objPaper == null;
                if (objPaper != null) DefaultPageSettings.PaperSize = page.Width > page.Height ? new PaperSize(objPaper.PaperName, objPaper.Height, objPaper.Width) : objPaper;
            }
            base.OnBeginPrint(e);
        }

        protected override void OnPrintPage(PrintPageEventArgs e)
        {
            base.OnPrintPage(e);
            if (mintNext >= mdoc.Pages.Count) { e.HasMorePages = false; return; }
            // In points scaled to 96ths of an inch: Mono's printer graphics drops text laid out in pixels of
            // the printer's resolution, and draws a font in points at 96/72 of its size.
            var g = e.Graphics;
            var state = g.Save();   // Mono hands each page the same Graphics: each page starts from the first's transform
            g.PageUnit = GraphicsUnit.Point;
            g.TranslateTransform(-e.PageSettings.HardMarginX / 100f * 72f, -e.PageSettings.HardMarginY / 100f * 72f);
            g.ScaleTransform(72f / 96f, 72f / 96f);
            PageDrawing.Draw(g, mdoc.Pages[mintNext], true);
            g.Restore(state);
            mintNext++;
            e.HasMorePages = mintNext < mdoc.Pages.Count;
        }
    }

    /// <summary>Draws laid-out pages on a Graphics in pixels (inches times the device's dpi), or in
    /// points scaled to 96ths of an inch (the Graphics' transform places and scales the page).</summary>
    internal static class PageDrawing
    {
        internal static void Draw(Graphics g, Page page, bool blnPoints = false)
        {
            g.PageUnit = blnPoints ? GraphicsUnit.Point : GraphicsUnit.Pixel;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            float kx = blnPoints ? 96f : g.DpiX, ky = blnPoints ? 96f : g.DpiY;
            RectangleF R(float x, float y, float w, float h) => new RectangleF(x * kx, y * ky, w * kx, h * ky);
            if (page.Watermark != null)
                DrawImage(g, page.Watermark, R(0, 0, page.Width, page.Height), SizeModes.Zoom, page.WatermarkAlign, kx, ky);
            foreach (var it in page.Items)
            {
                var rc = R(it.X, it.Y, it.W, it.H);
                switch (it.Kind)
                {
                    case PageItem.Kinds.Line:
                        using (var p = NewPen(it.LineColor, it.LineWeight, kx)) g.DrawLine(p, it.X * kx, it.Y * ky, it.X2 * kx, it.Y2 * ky);
                        continue;
                    case PageItem.Kinds.Box:
                        if (it.BackColor.A > 0) using (var br = new SolidBrush(it.BackColor)) g.FillRectangle(br, rc);
                        if (it.LineColor.A > 0) using (var p = NewPen(it.LineColor, it.LineWeight, kx)) g.DrawRectangle(p, rc.X, rc.Y, rc.Width, rc.Height);
                        continue;
                    case PageItem.Kinds.Image:
                        if (it.BackColor.A > 0) using (var br = new SolidBrush(it.BackColor)) g.FillRectangle(br, rc);
                        if (it.Image != null) DrawImage(g, it.Image, rc, it.SizeMode, it.ImageAlign, kx, ky);
                        break;
                    case PageItem.Kinds.Text:
                        if (it.BackColor.A > 0) using (var br = new SolidBrush(it.BackColor)) g.FillRectangle(br, rc);
                        if (!string.IsNullOrEmpty(it.Text))
                        {
                            // On paper the font's capitals start at the box's top (its ascent is its cap height), a pixel above
                            // where the screen's font, rounded to whole pixels, shows them: a ruled line over the text ran into it.
                            var inner = R(it.X + it.PadLeft, it.Y + it.PadTop + (blnPoints ? 1f / 96f : 0f),
                                Math.Max(it.W - it.PadLeft - it.PadRight, 0.01f), Math.Max(it.H - it.PadTop - it.PadBottom, 0.01f));
                            using (var sf = NewFormat(it))
                            using (var br = new SolidBrush(it.ForeColor))
                                g.DrawString(it.Text, it.Font, br, inner, sf);
                        }
                        break;
                }
                DrawBorder(g, it, rc, kx);
            }
        }

        private static Pen NewPen(Color c, float weight, float dpi) => new Pen(c, Math.Max(weight, 1f) * dpi / 96f);

        internal static StringFormat NewFormat(PageItem it)
        {
            var sf = new StringFormat();
            sf.Alignment = it.Align == TextAlignment.Center ? StringAlignment.Center
                         : it.Align == TextAlignment.Right ? StringAlignment.Far : StringAlignment.Near;
            sf.LineAlignment = it.VAlign;
            if (!it.Wrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
            sf.Trimming = StringTrimming.None;
            return sf;
        }

        private static void DrawBorder(Graphics g, PageItem it, RectangleF rc, float dpi)
        {
            void Side(BorderLineStyle s, Color c, float x1, float y1, float x2, float y2)
            {
                if (s == BorderLineStyle.None) return;
                float w = s == BorderLineStyle.ExtraThickSolid ? 3f : 1f;
                using (var p = NewPen(c, w, dpi)) g.DrawLine(p, x1, y1, x2, y2);
                if (s == BorderLineStyle.Double)
                {
                    float d = 2f * dpi / 96f, dx = y1 == y2 ? 0 : d, dy = y1 == y2 ? d : 0;
                    using (var p = NewPen(c, 1f, dpi)) g.DrawLine(p, x1 + dx, y1 + dy, x2 + dx, y2 + dy);
                }
            }
            Side(it.BTop, it.CTop, rc.Left, rc.Top, rc.Right, rc.Top);
            Side(it.BBottom, it.CBottom, rc.Left, rc.Bottom, rc.Right, rc.Bottom);
            Side(it.BLeft, it.CLeft, rc.Left, rc.Top, rc.Left, rc.Bottom);
            Side(it.BRight, it.CRight, rc.Right, rc.Top, rc.Right, rc.Bottom);
        }

        /// <summary>The rectangle an image takes in the box under the size mode and alignment.</summary>
        internal static RectangleF ImageRect(SizeF img, RectangleF box, SizeModes mode, PictureAlignment align)
        {
            if (mode == SizeModes.Stretch || img.Width <= 0 || img.Height <= 0) return box;
            float w = img.Width, h = img.Height;
            if (mode == SizeModes.Zoom)
            {
                float k = Math.Min(box.Width / w, box.Height / h);
                w *= k; h *= k;
            }
            float x = align == PictureAlignment.TopRight ? box.Right - w
                    : align == PictureAlignment.Center ? box.X + (box.Width - w) / 2 : box.X;
            float y = align == PictureAlignment.Center ? box.Y + (box.Height - h) / 2 : box.Y;
            return new RectangleF(x, y, w, h);
        }

        internal static SizeF ImageSizeInches(Image img)
        {
            float dx = img.HorizontalResolution > 0 ? img.HorizontalResolution : 96f;
            float dy = img.VerticalResolution > 0 ? img.VerticalResolution : 96f;
            return new SizeF(img.Width / dx, img.Height / dy);
        }

        private static void DrawImage(Graphics g, Image img, RectangleF box, SizeModes mode, PictureAlignment align, float kx, float ky)
        {
            var sz = ImageSizeInches(img);
            var state = g.Save();
            g.SetClip(box, CombineMode.Intersect);
            g.DrawImage(img, ImageRect(new SizeF(sz.Width * kx, sz.Height * ky), box, mode, align));
            g.Restore(state);
        }
    }
}

namespace GrapeCity.ActiveReports.Document
{
    using GrapeCity.ActiveReports.Document.Section;

    /// <summary>The pages a report run laid out; pages can be moved between documents.</summary>
    public class SectionDocument
    {
        public SectionDocument()
        {
            Printer = new Printer(this);
        }

        public PagesCollection Pages { get; } = new PagesCollection();
        public Printer Printer { get; }
        public string Name { get; set; }

        /// <summary>Sends the pages to Printer; False when the user cancels the print dialog.</summary>
        internal bool PrintPages(bool showPrintDialog)
        {
            if (showPrintDialog)
            {
                using (var dlg = new PrintDialog { Document = Printer, UseEXDialog = true })
                    if (dlg.ShowDialog() != DialogResult.OK) return false;
            }
            Printer.DocumentName = Name ?? string.Empty;
            Printer.Print();
            return true;
        }
    }
}
