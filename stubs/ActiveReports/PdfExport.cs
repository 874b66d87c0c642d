// A replacement of the ActiveReports section-report engine: PDF export of a laid-out document,
// drawn through PDFsharp (each control's text, lines, boxes and pictures at their positions).
// Written from the program's calls only.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using GrapeCity.ActiveReports.Document;
using GrapeCity.ActiveReports.Document.Section;
using GrapeCity.ActiveReports.SectionReportModel;
using PdfSharp.Drawing;
using PdfSharp.Drawing.Layout;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace GrapeCity.ActiveReports.Export.Pdf.Section
{
    public class PdfExport
    {
        /// <summary>Writes the document's pages to a PDF file.</summary>
        public void Export(SectionDocument document, string filePath)
        {
            // Unlike the ActiveReports class, which also offers document options, security and
            // font-fallback settings, this stub has none of them: every export gives the same
            // PDFsharp output, sets only the title in the document info, and takes its fonts from
            // a resolver installed once for the whole process and then left in place.
            FileFonts.Install();
            using (var pdf = new PdfDocument())
            {
                pdf.Info.Title = document.Name ?? string.Empty;
                foreach (var page in document.Pages)
                {
                    var pp = pdf.AddPage();
                    pp.Width = XUnit.FromInch(page.Width);
                    pp.Height = XUnit.FromInch(page.Height);
                    using (var gfx = XGraphics.FromPdfPage(pp))
                    {
                        if (page.Watermark != null)
                            DrawImage(gfx, page.Watermark, new RectangleF(0, 0, page.Width, page.Height), SizeModes.Zoom, page.WatermarkAlign);
                        foreach (var it in page.Items) DrawItem(gfx, it);
                    }
                }
                pdf.Save(filePath);
            }
        }

        private static double P(float inches) => inches * 72.0;
        private static XColor C(Color c) => XColor.FromArgb(c.A, c.R, c.G, c.B);
        private static XPen Pen(Color c, float weight) => new XPen(C(c), Math.Max(weight, 1f) * 0.75);

        private static void DrawItem(XGraphics g, PageItem it)
        {
            var rc = new XRect(P(it.X), P(it.Y), P(it.W), P(it.H));
            switch (it.Kind)
            {
                case PageItem.Kinds.Line:
                    g.DrawLine(Pen(it.LineColor, it.LineWeight), P(it.X), P(it.Y), P(it.X2), P(it.Y2));
                    return;
                case PageItem.Kinds.Box:
                    if (it.BackColor.A > 0) g.DrawRectangle(new XSolidBrush(C(it.BackColor)), rc);
                    if (it.LineColor.A > 0) g.DrawRectangle(Pen(it.LineColor, it.LineWeight), rc);
                    return;
                case PageItem.Kinds.Image:
                    if (it.BackColor.A > 0) g.DrawRectangle(new XSolidBrush(C(it.BackColor)), rc);
                    if (it.Image != null) DrawImage(g, it.Image, new RectangleF(it.X, it.Y, it.W, it.H), it.SizeMode, it.ImageAlign);
                    break;
                case PageItem.Kinds.Text:
                    if (it.BackColor.A > 0) g.DrawRectangle(new XSolidBrush(C(it.BackColor)), rc);
                    if (!string.IsNullOrEmpty(it.Text)) DrawText(g, it);
                    break;
            }
            DrawBorder(g, it, rc);
        }

        private static XFont FontOf(Font f)
        {
            var st = XFontStyleEx.Regular;
            if (f.Bold) st |= XFontStyleEx.Bold;
            if (f.Italic) st |= XFontStyleEx.Italic;
            if (f.Underline) st |= XFontStyleEx.Underline;
            if (f.Strikeout) st |= XFontStyleEx.Strikeout;
            return new XFont(f.Name, f.SizeInPoints, st);
        }

        private static void DrawText(XGraphics g, PageItem it)
        {
            var font = FontOf(it.Font ?? new Font(ReportStyle.DefaultFamily, ReportStyle.DefaultSize));
            var brush = new XSolidBrush(C(it.ForeColor));
            var rc = new XRect(P(it.X + it.PadLeft), P(it.Y + it.PadTop),
                Math.Max(P(it.W - it.PadLeft - it.PadRight), 1), Math.Max(P(it.H - it.PadTop - it.PadBottom), 1));
            string text = it.Text.Replace("\r\n", "\n");
            bool blnOneLine = !text.Contains("\n") && (!it.Wrap || g.MeasureString(text, font).Width <= rc.Width);
            g.Save();
            g.IntersectClip(new XRect(P(it.X), P(it.Y), Math.Max(P(it.W), 1), Math.Max(P(it.H), 1)));
            if (blnOneLine)
            {
                var fmt = new XStringFormat
                {
                    Alignment = it.Align == TextAlignment.Center ? XStringAlignment.Center
                              : it.Align == TextAlignment.Right ? XStringAlignment.Far : XStringAlignment.Near,
                    LineAlignment = it.VAlign == StringAlignment.Center ? XLineAlignment.Center
                                  : it.VAlign == StringAlignment.Far ? XLineAlignment.Far : XLineAlignment.Near
                };
                g.DrawString(text, font, brush, rc, fmt);
            }
            else
            {
                var tf = new XTextFormatter(g)
                {
                    Alignment = it.Align == TextAlignment.Center ? XParagraphAlignment.Center
                              : it.Align == TextAlignment.Right ? XParagraphAlignment.Right : XParagraphAlignment.Left
                };
                tf.DrawString(text, font, brush, rc, XStringFormats.TopLeft);
            }
            g.Restore();
        }

        private static void DrawBorder(XGraphics g, PageItem it, XRect rc)
        {
            void Side(BorderLineStyle s, Color c, double x1, double y1, double x2, double y2)
            {
                if (s == BorderLineStyle.None) return;
                g.DrawLine(Pen(c, s == BorderLineStyle.ExtraThickSolid ? 3f : 1f), x1, y1, x2, y2);
                if (s == BorderLineStyle.Double)
                {
                    double dx = y1 == y2 ? 0 : 1.5, dy = y1 == y2 ? 1.5 : 0;
                    g.DrawLine(Pen(c, 1f), x1 + dx, y1 + dy, x2 + dx, y2 + dy);
                }
            }
            Side(it.BTop, it.CTop, rc.Left, rc.Top, rc.Right, rc.Top);
            Side(it.BBottom, it.CBottom, rc.Left, rc.Bottom, rc.Right, rc.Bottom);
            Side(it.BLeft, it.CLeft, rc.Left, rc.Top, rc.Left, rc.Bottom);
            Side(it.BRight, it.CRight, rc.Right, rc.Top, rc.Right, rc.Bottom);
        }

        private static void DrawImage(XGraphics g, Image img, RectangleF box, SizeModes mode, PictureAlignment align)
        {
            var ms = new MemoryStream();
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
            ms.Position = 0;
            var r = PageDrawing.ImageRect(PageDrawing.ImageSizeInches(img), box, mode, align);
            g.Save();
            g.IntersectClip(new XRect(P(box.X), P(box.Y), P(box.Width), P(box.Height)));
            using (var xi = XImage.FromStream(ms))
                g.DrawImage(xi, P(r.X), P(r.Y), P(r.Width), P(r.Height));
            g.Restore();
        }
    }

    /// <summary>Gives PDFsharp the machine's TrueType files: the family asked for when its file is
    /// found (Windows names), else Liberation Sans or DejaVu Sans.</summary>
    internal sealed class FileFonts : IFontResolver
    {
        private static readonly object sLock = new object();
        private readonly Dictionary<string, string> mdicFiles = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        internal static void Install()
        {
            lock (sLock)
                if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new FileFonts();
        }

        private FileFonts()
        {
            var dirs = new List<string> { Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts" };
            foreach (var d in dirs.Where(d => !string.IsNullOrEmpty(d) && Directory.Exists(d)))
                foreach (var f in Directory.EnumerateFiles(d, "*.ttf", SearchOption.AllDirectories))
                {
                    var key = Path.GetFileNameWithoutExtension(f);
                    if (!mdicFiles.ContainsKey(key)) mdicFiles[key] = f;
                }
        }

        public FontResolverInfo ResolveTypeface(string familyName, bool isBold, bool isItalic)
        {
            string fam = (familyName ?? string.Empty).Replace(" ", string.Empty).ToLowerInvariant();
            string[] win = { fam + (isBold ? (isItalic ? "bi" : "bd") : (isItalic ? "i" : string.Empty)) };
            if (fam == "arial" || fam.Length == 0) win = new[] { "arial" + (isBold ? (isItalic ? "bi" : "bd") : (isItalic ? "i" : string.Empty)) };
            string style = isBold ? (isItalic ? "BoldItalic" : "Bold") : (isItalic ? "Italic" : "Regular");
            string dejavu = isBold ? (isItalic ? "-BoldOblique" : "-Bold") : (isItalic ? "-Oblique" : string.Empty);
            foreach (var name in win.Concat(new[] { "LiberationSans-" + style, "DejaVuSans" + dejavu, "DejaVuSans" }))
                if (mdicFiles.TryGetValue(name, out var file)) return new FontResolverInfo(file);
            var any = mdicFiles.Values.FirstOrDefault();
            return any == null ? null : new FontResolverInfo(any, isBold, isItalic);
        }

        public byte[] GetFont(string faceName) => File.ReadAllBytes(faceName);
    }
}
