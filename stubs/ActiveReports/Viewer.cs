// A replacement of the ActiveReports section-report engine: the WinForms viewer control, which
// shows a document's pages one under another (scrolling) and prints them.
// Written from the program's calls only.
using System;
using System.Drawing;
using System.Windows.Forms;
using GrapeCity.ActiveReports.Document;
using GrapeCity.ActiveReports.Document.Section;

namespace GrapeCity.ActiveReports.Viewer.Win
{
    public class Viewer : UserControl
    {
        private const float Gap = 0.25f;          // inches between pages
        private readonly Panel mpnlScroll = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.AppWorkspace };
        private readonly PagesCanvas mcvs;
        private readonly ToolStrip mtls = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        private SectionDocument mdoc = new SectionDocument();   // a new viewer shows an empty document its callers add pages to

        public Viewer()
        {
            mcvs = new PagesCanvas(this);
            mpnlScroll.Controls.Add(mcvs);
            Controls.Add(mpnlScroll);
            Controls.Add(mtls);
            mtls.Items.Add(new ToolStripButton("Print", null, (s, e) => { if (mdoc != null) Print(true, false); }));
        }

        /// <summary>The document shown.</summary>
        public SectionDocument Document
        {
            get => mdoc;
            set { mdoc = value; mcvs.Relayout(); }
        }

        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            if (Visible) mcvs.Relayout();
        }

        /// <summary>Prints the document shown; False when there is none or the user cancels.</summary>
        public bool Print(bool showPrintDialog, bool showPrintProgressDialog)
            => mdoc != null && mdoc.PrintPages(showPrintDialog);

        private sealed class PagesCanvas : Control
        {
            private readonly Viewer mvwr;

            internal PagesCanvas(Viewer v)
            {
                mvwr = v;
                DoubleBuffered = true;
                BackColor = SystemColors.AppWorkspace;
            }

            private float mDpi;
            private float Dpi
            {
                get
                {
                    if (mDpi <= 0) using (var g = CreateGraphics()) mDpi = g.DpiY > 0 ? g.DpiY : 96f;
                    return mDpi;
                }
            }

            private int mintShown = -1;

            internal void Relayout()
            {
                mintShown = mvwr.mdoc?.Pages.Count ?? -1;
                float w = 0, h = Gap;
                var doc = mvwr.mdoc;
                if (doc != null)
                    foreach (var p in doc.Pages) { w = Math.Max(w, p.Width); h += p.Height + Gap; }
                Size = new Size((int)((w + 2 * Gap) * Dpi), (int)(h * Dpi));
                Invalidate();
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                var doc = mvwr.mdoc;
                if (doc == null) return;
                // Pages may be added to the document after it was given to the viewer.
                if (doc.Pages.Count != mintShown) { Relayout(); return; }
                var g = e.Graphics;
                float y = Gap;
                foreach (var p in doc.Pages)
                {
                    var rc = new RectangleF(Gap * Dpi, y * Dpi, p.Width * Dpi, p.Height * Dpi);
                    if (rc.IntersectsWith(e.ClipRectangle))
                    {
                        g.FillRectangle(Brushes.White, rc);
                        var state = g.Save();
                        g.TranslateTransform(rc.X, rc.Y);
                        g.SetClip(new RectangleF(0, 0, rc.Width, rc.Height), System.Drawing.Drawing2D.CombineMode.Intersect);
                        PageDrawing.Draw(g, p);
                        g.Restore(state);
                        g.DrawRectangle(Pens.Black, rc.X, rc.Y, rc.Width, rc.Height);
                    }
                    y += p.Height + Gap;
                }
            }
        }
    }
}
